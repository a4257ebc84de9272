' Shows one help topic at a time in this form. A single Click handler serves every help menu item:
' it reads the clicked item's Name into cHelpPage and picks one Select Case branch, which fills a
' shared PictureBox and two shared labels. Many topics branch on iGelScanMode or insert the
' cGelModeText1 to cGelModeText4 values into their titles and bodies, so the mode and those values
' must be set before any menu item is clicked. No branch resets all three controls first, so
' anything a branch leaves untouched still shows the previous topic. A Name with no matching Case
' closes the form, and any runtime error stores this routine's name in cLocation and passes
' control to GeneralErrorHandler.
Partial Public Class formGelHelp
    Inherits Form

    'Generic Help file loading sub for all pages.
    Private Sub ShowGelHelpGeneral(sender As Object, e As EventArgs) Handles mnuHelpGelSegmentShapes.Click, mnuHelpGelDrawingSegments.Click, mnuHelpGelHighlightingSegments.Click, _
    mnuHelpGelChangingSegmentCoordinates.Click, mnuHelpGelCopyingSegments.Click, mnuHelpGelDeletingSegments.Click, mnuHelpGelAligningSegments.Click, _
    mnuHelpGelSavingSegmentPositions.Click, mnuHelpGelLoadingSegmentPositions.Click, mnuHelpGelDensityProfileScreen.Click, _
    mnuHelpGelDensityProfileGeneral.Click, mnuHelpGelDensityProfilePeaks.Click, mnuHelpGelDensityProfileBaselines.Click, mnuHelpGelQuantifyPeaksContinue.Click, _
    mnuHelpGelBackupUndo.Click, mnuHelpGelAddPeak.Click, mnuHelpGelDeletePeak.Click, mnuHelpGelAutoFind.Click, mnuHelpGelBaseline.Click, mnuHelpGelSavexy.Click, _
    mnuHelpGelSaveImage.Click, mnuHelpGelCopyCurrentSegments.Click, mnuHelpGelDeleteCurrentSegments.Click, mnuHelpGelDeleteAllSegments.Click, mnuHelpGelAlignSegments.Click, _
    mnuHelpGelSlideAllSegments.Click, mnuHelpGelDrawingMethod.Click, mnuHelpGelSegmentCloneDrawingSettings.Click, mnuHelpGelMWCalculationMethod.Click, mnuHelpGelSegmentLabelPositions.Click, mnuHelpGelHideShowSegmentLabels.Click, _
    mnuHelpGelSetDigitizingSpeed.Click, mnuHelpGelExpandReduceResultsGrid.Click, mnuHelpGelSetScreenColors.Click, mnuHelpGelCurrentSettingsAndImageInfo.Click, mnuHelpGelCopyScreenImage.Click, mnuHelpGelSaveGelData.Click, _
    mnuHelpGelSaveIntensityCalibrationData.Click, mnuHelpGelSaveSegmentPositions.Click, mnuHelpGelLoadSegmentPositions.Click, mnuHelpGelAnalyzingGels.Click, mnuHelpGelExperimental.Click, mnuHelpGelObtainingTheImage.Click, mnuHelpGelSoftwareAnalysis.Click, mnuHelpGelResultsGrid.Click, mnuHelpGelResultsGridDataDefinitions.Click, _
    mnuHelpGelSegmentLabels.Click, mnuHelpGelCalibratingConcentrationValues.Click, mnuHelpGelEditingYPositionValues.Click, mnuHelpGelCalibratingRelativeMobilityValues.Click, mnuHelpGelCalibratingMolecularWeightValues.Click, mnuHelpGelConcentrationCurve.Click, mnuHelpGelMolecularWeightCurve.Click, _
    mnuHelpGelHelpfulAnalysisHints.Click, mnuHelpGelResolvePeaks.Click, mnuHelpGelSetMainImageView.Click, mnuHelpGelDistanceMeasuringTool.Click, mnuHelpGelHideShowYPositionLines.Click, mnuHelpGelNormalize.Click, mnuHelpGelGoBack.Click, mnuHelpGelDefiningBackground.Click

        ' Any runtime error in this handler jumps to ErrHandler, including the cast on the next
        ' line or a failing resource lookup. Nothing after the failing statement in that topic
        ' runs, so the picture and labels can be left partly updated.
        On Error GoTo ErrHandler
        ' The topic is chosen by the Name of the clicked menu item, not by its caption. Renaming
        ' an item in the designer without changing its Case string sends that item to Case Else,
        ' which closes the window. If sender is not a ToolStripMenuItem, CType throws and control
        ' passes to ErrHandler before any picture or label is changed.
        cHelpPage = CType(sender, ToolStripMenuItem).Name

        ' Each Case string must equal the Name of one handled menu item. All topics share one
        ' PictureBox and two labels, so a topic that sets none of them leaves the previous topic
        ' on screen.
        Select Case cHelpPage

            ' In this topic every title and body is a fixed literal chosen per mode, not built
            ' from the cGelModeText values. A wording change must therefore be made separately in
            ' each of the three branches, and the text never follows whatever cGelModeText values
            ' are current.
            Case "mnuHelpGelSegmentShapes"
                ' iGelScanMode selects the wording: 1 for lanes, 2 for segments and 3 for dot
                ' blots, as the resources and titles in each branch show. In this topic and the
                ' next, every control is set inside the If/ElseIf chain. Any other mode value
                ' therefore changes nothing, and the previous topic's picture and text stay
                ' visible.
                If iGelScanMode = 1 Then
                    ' The image is reached as a property of My.Resources, so renaming or removing
                    ' the resource breaks the build instead of failing at run time. Each branch
                    ' assigns its picture first, so the picture changes before either label does.
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpShapesLanes
                    ' This title is a literal, so it reads the same whatever the cGelModeText
                    ' values hold. That differs from most of the mode-aware topics further down.
                    LabelHelpGeneral1.Text = "Lane Shapes"
                    ' Each vbCrLf & vbCrLf pair ends a paragraph and leaves one blank line before
                    ' the next. The label shows the string exactly as built, so two such pairs
                    ' give the three paragraphs here.
                    LabelHelpGeneral2.Text = "Lanes should be drawn as rectangles that enclose the entire lane of interest, without including any portion of bands contained in another lane." & vbCrLf & vbCrLf & "It is generally not necessary to draw irregularly shaped lane boxes, as any background pixels included in the lane box can be ignored in the density profile screen by correctly setting the baseline." & vbCrLf & vbCrLf & "Band smiling effects can be minimized by setting the lane width to 1 pixel."
                ElseIf iGelScanMode = 2 Then
                    ' Only the mode 2 branch sets the segment picture and text. Its structure
                    ' matches the lane branch, so the layout of the three branches stays parallel
                    ' when one is edited.
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpShapesSegments
                    LabelHelpGeneral1.Text = "Segment Shapes"
                    ' The third paragraph ties box size to background. With no background
                    ' correction, boxes of unequal size take in unequal amounts of background,
                    ' which is why the text asks for boxes of equal size.
                    LabelHelpGeneral2.Text = "Segments should be drawn as rectangles that enclose the entire band of interest, without including any portion of other bands." & vbCrLf & vbCrLf & "It is generally not necessary to draw irregularly shaped segment boxes, as there are several background correction options available in the setup portion of the software that will reduce or eliminate any background effects. These background corrections can allow band quantification relatively independent of box size and shape." & vbCrLf & vbCrLf & "If the background is not zero and no background correction is selected, the segment boxes should all be drawn the same size to minimize background effects."
                ElseIf iGelScanMode = 3 Then
                    ' In mode 3 the drawn shape is still a rectangle, but per the text only the
                    ' circular region inside it is analyzed.
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpShapesDotBlots
                    LabelHelpGeneral1.Text = "Dot Blot Segment Shapes"
                    ' The second and third paragraphs of this body repeat the mode 2 text word for
                    ' word. An edit to either paragraph should be made in both branches so the two
                    ' modes stay consistent.
                    LabelHelpGeneral2.Text = "Dot Blot segments should be drawn as rectangular boxes with interior circular regions that enclose the entire blot of interest. Only the circular region will be analyzed." & vbCrLf & vbCrLf & "It is generally not necessary to draw irregularly shaped segment boxes, as there are several background correction options available in the setup portion of the software that will reduce or eliminate any background effects. These background corrections can allow band quantification relatively independent of box size and shape." & vbCrLf & vbCrLf & "If the background is not zero and no background correction is selected, the segment boxes should all be drawn the same size to minimize background effects."
                End If

            ' In this topic the title comes from cGelModeText4 in every branch, while the picture
            ' and the whole body are literals chosen per mode.
            Case "mnuHelpGelDrawingSegments"
                ' All three branches set the same title from cGelModeText4; only the picture and
                ' the body differ by mode. A mode outside 1 to 3 leaves the window unchanged, as
                ' in the previous topic.
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelButtonHelpDrawLanes
                    ' If cGelModeText4 is Nothing, the & operator treats it as an empty string.
                    ' The title then shows just the word Drawing and a trailing space, and no
                    ' error is raised.
                    LabelHelpGeneral1.Text = "Drawing " & cGelModeText4
                    ' The body spans several source lines joined by & and the trailing _
                    ' continuation. Dropping a _ ends the statement early, and the file no longer
                    ' compiles. The four paragraphs cover drawing, precise alignment, moving or
                    ' resizing, and the Options Menu.
                    LabelHelpGeneral2.Text = "Lane Boxes can be created by clicking and dragging the mouse on the main image. To optimize quantification, the Lane Boxes should generally be drawn large enough to include background space at the top, bottom, and sides of each Lane. The Lane Box coordinates will be displayed in the Setup Grid at the right side of the analysis window." & vbCrLf & vbCrLf & "While the mouse button remains pressed, the keyboard arrow keys and the crosshair magnification window in the upper right corner of the analysis window can be used for precise alignment of the Lane Boxes. In addition, there are several Zoom settings that can be used to magnify the image to allow for more precise Lane Box drawing." & vbCrLf & vbCrLf & _
                    "Lanes Boxes can be moved and resized by moving the mouse cursor over the Lane Box until the mouse cursor changes to indicate the moving or dragging mode." & vbCrLf & vbCrLf & _
                    "Lane Boxes can also be copied, deleted, aligned, etc. by selecting the appropriate option from the Options Menu. Lane names and positions can be directly edited by double clicking on the Lane coordinates in the Setup Grid."
                ElseIf iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelButtonHelpDrawSegments
                    LabelHelpGeneral1.Text = "Drawing " & cGelModeText4
                    ' This text keeps the same four-paragraph layout as the lane text, with
                    ' Segment in place of Lane. Keep the three mode texts parallel when editing
                    ' any one of them.
                    LabelHelpGeneral2.Text = "Segment Boxes can be created by clicking and dragging the mouse on the main image. To optimize quantification, the Segment Boxes should generally be drawn large enough to include background space around the edges each Segment. The Segment Box coordinates will be displayed in the Setup Grid at the right side of the analysis window." & vbCrLf & vbCrLf & "While the mouse button remains pressed, the keyboard arrow keys and the crosshair magnification window in the upper right corner of the analysis window can be used for precise alignment of the Segment Boxes. In addition, there are several Zoom settings that can be used to magnify the image to allow for more precise Segment Box drawing." & vbCrLf & vbCrLf & _
                    "Segment Boxes can be moved and resized by moving the mouse cursor over the Segment Box until the mouse cursor changes to indicate the moving or dragging mode." & vbCrLf & vbCrLf & _
                    "Segment Boxes can also be copied, deleted, aligned, etc. by selecting the appropriate option from the Options Menu. Segment names and positions can be directly edited by double clicking on the Segment coordinates in the Setup Grid."
                ElseIf iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelButtonHelpDrawDotBlots
                    LabelHelpGeneral1.Text = "Drawing " & cGelModeText4
                    ' The first paragraph speaks of an ellipse, which matches the circular region
                    ' that the shapes topic describes for mode 3. The other three paragraphs
                    ' follow the lane and segment layout.
                    LabelHelpGeneral2.Text = "Dot Blot Boxes can be created by clicking and dragging the mouse on the main image. To optimize quantification, the Dot Blot Ellipse should generally be drawn large enough to include background space around the edges each Dot Blot. The Dot Blot Box coordinates will be displayed in the Setup Grid at the right side of the analysis window." & vbCrLf & vbCrLf & "While the mouse button remains pressed, the keyboard arrow keys and the crosshair magnification window in the upper right corner of the analysis window can be used for precise alignment of the Dot  Blot Boxes. In addition, there are several Zoom settings that can be used to magnify the image to allow for more precise Dot Blot Box drawing." & vbCrLf & vbCrLf & _
                    "Dot Blot Boxes can be moved and resized by moving the mouse cursor over the Dot Blot Box until the mouse cursor changes to indicate the moving or dragging mode." & vbCrLf & vbCrLf & _
                    "Dot Blot Boxes can also be copied, deleted, aligned, etc. by selecting the appropriate option from the Options Menu. Dot Blot Segment names and positions can be directly edited by double clicking on the Dot Blot Segment coordinates in the Setup Grid."
                End If

            ' From this topic on, most mode-aware topics choose only the picture by mode and build
            ' their wording from the cGelModeText values. The three cGelModeText names that appear
            ' change from topic to topic.
            Case "mnuHelpGelHighlightingSegments"
                ' These three If blocks test values that cannot both be true, so they behave like
                ' an If/ElseIf chain. The picture is set only for modes 1 to 3, but the title and
                ' body below are always written. With any other mode, the new text therefore
                ' appears beside the previous topic's picture.
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpHighlightLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpHighlightSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpHighlightDotBlots
                End If
                ' Title and body are built from cGelModeText4 and cGelModeText3. They read
                ' correctly only if those values were set for the current mode before the menu was
                ' clicked.
                LabelHelpGeneral1.Text = "Highlighting " & cGelModeText4
                ' cGelModeText3 is inserted three times. The second paragraph names the
                ' highlighted box as the target of copy, delete, align and clone drawing, which
                ' links this topic to the ones that follow.
                LabelHelpGeneral2.Text = cGelModeText3 & " Boxes can be highlighted by moving the mouse cursor over the " & cGelModeText3 & " Box or by clicking on the name of the " & cGelModeText3 & " Box in the setup grid at the right side of the analysis window." & vbCrLf & vbCrLf & _
                "The highlighted " & cGelModeText3 & " Box will be the box upon which copying, deleting, aligning, clone drawing, and other modifications will center."

            ' This topic follows the highlighting pattern: the picture is chosen per mode, and the
            ' title and body are written in every mode.
            Case "mnuHelpGelChangingSegmentCoordinates"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCoordinatesLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCoordinatesSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCoordinatesDotBlots
                End If
                ' The title places cGelModeText3 between two literals, so the mode text sits
                ' directly before the word Coordinates with single spaces on both sides.
                LabelHelpGeneral1.Text = "Changing " & cGelModeText3 & " Coordinates"
                ' The "" at the start of the continued piece adds nothing to the result; it only
                ' lets that source line begin with & cGelModeText3. The second paragraph offers
                ' the Setup Grid as an alternative to dragging.
                LabelHelpGeneral2.Text = cGelModeText3 & " Boxes can be moved by locating the mouse cursor over the " & cGelModeText3 & " Box and dragging the box to a new location. " & cGelModeText3 & " Boxes can be re-sized by locating the mouse cursor over the edge of the box and dragging to the desired size." & vbCrLf & vbCrLf & _
                "" & cGelModeText3 & " Boxes can also be moved and re-sized by double clicking on the box coordinates in the Setup Grid on the right side of the analysis window."

            ' This is the same three-block pattern as the previous topics: one picture per mode,
            ' then text that is written whatever the mode.
            Case "mnuHelpGelCopyingSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCopyLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCopySegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCopyDotBlots
                End If
                ' The title uses cGelModeText4 and the body uses cGelModeText3, so both values
                ' must be current for the topic to read correctly.
                LabelHelpGeneral1.Text = "Copying " & cGelModeText4
                ' The body assumes a box is highlighted before Copy is chosen, as the highlighting
                ' topic describes.
                LabelHelpGeneral2.Text = cGelModeText3 & " Boxes can be copied by highlighting the desired " & cGelModeText3 & " Box and selecting Copy from the Options Menu or Toolbar."

            ' This topic is built exactly like the copying topic, with delete pictures and the
            ' word Delete in place of Copy.
            Case "mnuHelpGelDeletingSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteDotBlots
                End If
                LabelHelpGeneral1.Text = "Deleting " & cGelModeText4
                LabelHelpGeneral2.Text = cGelModeText3 & " Boxes can be deleted by highlighting the desired " & cGelModeText3 & " Box and selecting Delete from the Options Menu or Toolbar."

            ' Same structure again. The body is a single sentence that points to the Options Menu,
            ' with no paragraph breaks.
            Case "mnuHelpGelAligningSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpAlignLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpAlignSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpAlignDotBlots
                End If
                LabelHelpGeneral1.Text = "Aligning " & cGelModeText4
                LabelHelpGeneral2.Text = cGelModeText3 & " Box positions and sizes can be aligned by selecting the Align feature from the Options Menu."

            ' mnuHelpGelSaveSegmentPositions shows the same pictures and text as this topic. A
            ' wording or picture change here must be repeated there to keep both menu items
            ' identical.
            Case "mnuHelpGelSavingSegmentPositions"
                ' Each of the three If blocks below picks the save picture for one mode. Other
                ' mode values skip all three.
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveSegments
                End If
                ' The title and body use only cGelModeText3, so this topic needs just that one
                ' value to be set to read correctly.
                LabelHelpGeneral1.Text = "Saving " & cGelModeText3 & " Box Positions"
                LabelHelpGeneral2.Text = "After the " & cGelModeText3 & " Boxes have been defined, their positions can be saved by selecting Save Positions from the Options Menu or Toolbar." & vbCrLf & vbCrLf & _
                "This feature is useful for saving and restoring the " & cGelModeText3 & " Box positions if multiple images with similar band patterns are to be analyzed, or if the original gel is to be re-analyzed."

            ' mnuHelpGelLoadSegmentPositions shows the same pictures and text as this topic. A
            ' change here must be repeated there.
            Case "mnuHelpGelLoadingSegmentPositions"
                ' This topic is built like the saving topic, with a load picture for each of the
                ' three modes.
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpLoadLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpLoadSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpLoadDotBlots
                End If
                LabelHelpGeneral1.Text = "Loading " & cGelModeText3 & " Box Positions"
                ' The first paragraph warns that loading replaces the boxes currently on the gel.
                ' The second paragraph is the same sentence as the second paragraph of the saving
                ' topic.
                LabelHelpGeneral2.Text = "Previously saved " & cGelModeText3 & " Box positions can be loaded to the current gel image by selecting Save Positions from the Options Menu or Toolbar. Loading previously saved " & cGelModeText3 & " Box positions will delete the current " & cGelModeText3 & " Box positions on the gel." & vbCrLf & vbCrLf & _
                "This feature is useful for saving and restoring the " & cGelModeText3 & " Box positions if multiple images with similar band patterns are to be analyzed, or if the original gel is to be re-analyzed."

            ' This topic has no illustration and no mode dependence. Its text refers the user to
            ' Help buttons on other screens.
            Case "mnuHelpGelDefiningBackground"
                ' Clearing the picture is needed because the PictureBox is shared by all topics.
                ' Without it, the illustration of the previously shown topic would remain beside
                ' this text.
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Defining Background"
                ' The body is made of plain literals only, so nothing here depends on the
                ' cGelModeText values or on iGelScanMode.
                LabelHelpGeneral2.Text = "Background Correction descriptions can be viewed by selecting the appropriate Help button in the Gel Analysis Options screen during the setup process." & vbCrLf & vbCrLf & _
                "General instructions for any steps requiring user interaction will appear at the bottom of the analysis window during the setup process, along with a Help button to provide additional details."

            ' Per the text, each profile point is the sum of grayscale values across one row of
            ' the lane, so peak area reflects both band intensity and band width. For example, a
            ' row 3 pixels wide with values 10, 20 and 30 gives a profile value of 60.
            ' mnuHelpGelDensityProfileGeneral repeats this explanation, so keep the two
            ' consistent.
            Case "mnuHelpGelDensityProfileScreen"
                ' This picture is gelDensityHelpGeneral, a separate resource from
                ' gelHelpDensityGeneral, which the general topic uses. Both must exist in
                ' My.Resources for the file to build.
                PictureBoxHelpGeneral.Image = My.Resources.gelDensityHelpGeneral
                LabelHelpGeneral1.Text = "Density Profile Screen"
                ' The four paragraphs sum up the general, peaks and baselines topics that follow,
                ' and their sentences reappear almost word for word there. Carry wording changes
                ' across to those topics as well.
                LabelHelpGeneral2.Text = "This screen displays the (x,y) values associated with the Density Profile for the current lane. Each peak represents a band in that lane. The baselines are automatically estimated by the software, and can be modified by the user. The toolbar below the density profile contains multiple options that are described in the Density Profile Help menu. " & vbCrLf & vbCrLf & _
                "Each (x,y) data point in the Density Profile is obtained by summing the grayscale pixel values horizontally across the lane. As a result, bands manifest themselves as peaks in the Density Profile. Generally the more intense the band the higher the peak, and the larger the band the wider the peak. Therefore, integrating the area under these peaks accounts for both the intensity and size of each band." & vbCrLf & vbCrLf & _
                "Noise, overlapping peaks, weak signals, etc. may cause the software to miss peaks, find extra peaks, or not set the endpoints of some peaks at their proper locations. The toolbar options can be used to add or delete peaks, and the baselines endpoints can also be dragged by the user. To adjust the endpoint of any peak, simply click the mouse on the drag box associated with that endpoint. Density Profile peaks cannot overlap." & vbCrLf & vbCrLf & _
                "The baselines for each peak are straight lines drawn from the left and right endpoints of each peak. The baselines are used to determine the background value for each peak, and thus the integrated area of each peak will only include values above the local background. Proper placement of baselines is critical to obtaining accurate peak quantification."

            Case "mnuHelpGelDensityProfileGeneral"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityGeneral
                ' The three Density Profile sub-topic titles share the prefix "Density Profile  |
                ' ", with two spaces on each side of the bar. Keep that prefix identical so the
                ' titles look alike.
                LabelHelpGeneral1.Text = "Density Profile  |  General"
                ' The final paragraph gives the conditions under which Pixel Total tracks relative
                ' concentration: the bands must not be saturated, and the optical intensity must
                ' be roughly linear.
                LabelHelpGeneral2.Text = "Each (x,y) data point in the Density Profile is obtained by summing the grayscale pixel values horizontally across the lane. As a result, bands manifest themselves as peaks in the Density Profile." & vbCrLf & vbCrLf & _
                "Generally the more intense the band... the higher the peak, and the larger the band... the wider the peak. Therefore, integrating the area under these peaks accounts for both the intensity and size of each band." & vbCrLf & vbCrLf & _
                "The integrated peak area (Pixel Total) for each band can then be related to the relative concentrations for each of the bands (assuming the bands are not saturated and the optical intensity of the gel bands are relatively linear)."

            Case "mnuHelpGelDensityProfilePeaks"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityPeaks
                LabelHelpGeneral1.Text = "Density Profile  |  Peaks"
                ' The second paragraph states that peaks cannot overlap. The screen topic and the
                ' Add Peak topic repeat the same rule, so keep the three in agreement.
                LabelHelpGeneral2.Text = "The software will automatically attempt to find the peaks in the Density Profile, and set the corresponding baseline. Noise, overlapping peaks, weak signals, etc. may cause the software to miss peaks, find extra peaks, or not set the endpoints of some peaks at their proper locations." & vbCrLf & vbCrLf & _
                "The software has buttons for adding or deleting peaks, as well as a method for adjusting the endpoints of any peak. To adjust the endpoint of any peak, simply click the mouse on the drag box associated with that endpoint. The drag box and baseline will change color, and the endpoint can be dragged to the desired location on the Density Profile. Density Profile peaks cannot overlap."

            Case "mnuHelpGelDensityProfileBaselines"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityBaselines
                LabelHelpGeneral1.Text = "Density Profile  |  Baselines"
                ' Per the text, the baseline is a straight line between a peak's two endpoints,
                ' and only values above it are counted. For example, with endpoint heights 10 and
                ' 20, the baseline at the midpoint is 15, so a profile value of 40 there adds 25
                ' to the peak area.
                LabelHelpGeneral2.Text = "The baselines for each peak are straight lines drawn from the left endpoint to the right endpoint of each peak. The baselines are used to determine the background value for each peak, and thus the integrated area of each peak will only include values above the local background." & vbCrLf & vbCrLf & _
                "Proper placement of baselines is critical to obtaining accurate peak quantification.  Proper adjustment of peak baselines or the use of the Resolve Peaks feature can be used to separate double or triple peaks."

            ' From here through the Save Image topic, each toolbar topic sets its own picture, so
            ' none of them keeps the previous topic's illustration.
            Case "mnuHelpGelQuantifyPeaksContinue"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityQuantify
                LabelHelpGeneral1.Text = "Quantify Peaks / Continue"
                ' The extra "" & vbCrLf & vbCrLf pieces add blank lines between the two
                ' paragraphs. Removing them moves the later paragraph up within the label.
                LabelHelpGeneral2.Text = "Quantify Peaks - Integrates the area of each defined peak in the Density Profile. The integrated values (Pixel Totals) are displayed under each peak and carried over to a spreadsheet for later analysis." & vbCrLf & vbCrLf & _
                "" & vbCrLf & vbCrLf & _
                "Continue - Moves on to the Density Profile for the next lane. If the final lane has been quantified, the Results screen will be displayed."

            ' This uses the same two-part layout as the Quantify Peaks topic, with the same extra
            ' blank lines between its two entries.
            Case "mnuHelpGelBackupUndo"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityStepBack
                LabelHelpGeneral1.Text = "Step Back / Undo"
                ' Per the text, Step Back on the first lane leaves the Density Profile and returns
                ' to lane definition, while Undo only clears the integration of the current
                ' profile.
                LabelHelpGeneral2.Text = "Step Back - To return to the previous Density Profile. If the current Density Profile is for the first lane, the program will return to the lane defining portion of the software." & vbCrLf & vbCrLf & _
                "" & vbCrLf & vbCrLf & _
                "Undo - To remove the peak integration for the current Density Profile, and allow peaks to be added, deleted, modified, etc."

            Case "mnuHelpGelAddPeak"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityAdd
                LabelHelpGeneral1.Text = "Add Peak"
                ' Per the text, the peak is placed at the click point and its endpoints are then
                ' dragged. It cannot overlap existing peaks, the same rule stated in the peaks
                ' topic.
                LabelHelpGeneral2.Text = "This feature allows a peak to be manually added to the Density Profile." & vbCrLf & vbCrLf & _
                "Click the mouse at the location on the Density Profile where you want to add the peak, then drag the peak endpoints to their desired locations. The added peak cannot overlap any of the other currently defined peaks."

            Case "mnuHelpGelDeletePeak"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityDelete
                LabelHelpGeneral1.Text = "Delete Peak"
                ' Per the text, the two mouse buttons differ in scope: a left click deletes the
                ' one peak at that location, and a right click deletes every peak on the profile.
                LabelHelpGeneral2.Text = "This feature allows a peak to be manually deleted from the Density Profile." & vbCrLf & vbCrLf & _
                "Click the left mouse button at the peak location on the Density Profile where you want to delete the peak. Clicking the right mouse button on the Density Profile will delete all peaks."

            Case "mnuHelpGelAutoFind"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityAutoFind
                LabelHelpGeneral1.Text = "Auto Find"
                ' Per the text, peak finding runs automatically when each profile is first shown.
                ' This topic covers running it again, with sensitivity and width thresholds to
                ' tune the result.
                LabelHelpGeneral2.Text = "This feature searches for peaks in the current density profile to find and assign peaks." & vbCrLf & vbCrLf & _
                "The Peak Find feature is executed automatically when each density profile is first loaded and displayed. Peak Sensitivity and Peak Width Thresholds can be set to improve automatic peak finding for any density profile." & vbCrLf & vbCrLf & _
                "In addition, re-running this feature can be useful if peaks were erroneously deleted or modified."

            Case "mnuHelpGelBaseline"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensitySetBaseline
                LabelHelpGeneral1.Text = "Set Baseline"
                ' Per the text, this replaces the per-peak baselines with one common value for all
                ' current peaks, and it recommends that only in special cases.
                LabelHelpGeneral2.Text = "This feature allows the baseline for all current peaks to be set to a single user defined value." & vbCrLf & vbCrLf & _
                "Generally this feature is not necessary, as peak baselines should most often be set at the natural minimum that occurs at the edge of each peak, and thus the baseline should vary accordingly for each peak." & vbCrLf & vbCrLf & _
                "However, there may be circumstances where it is desirable to set the baseline to a common value for all peaks."

            ' This picture name starts with gelDensityHelp, as in the Density Profile Screen
            ' topic, not gelHelpDensity as in the other toolbar topics.
            Case "mnuHelpGelResolvePeaks"
                PictureBoxHelpGeneral.Image = My.Resources.gelDensityHelpResolve
                LabelHelpGeneral1.Text = "Resolve Peaks"
                ' The runs of empty strings and vbCrLf add extra blank lines between paragraphs.
                ' Removing or adding them shifts every later paragraph within the label.
                LabelHelpGeneral2.Text = "The software may miss peaks, find extra peaks, or not resolve overlapping peaks. The Resolve Peaks feature can be used to overlay Gaussian peaks on the density profile to estimate where the baseline should be set if the peaks were represented by a Normal distribution. " & vbCrLf & vbCrLf & _
                "" & vbCrLf & vbCrLf & _
                "The three Gaussian peaks in the upper left corner of the density profile can be used to overlay the peaks you want to fit. You can use one, two, or all three of the Gaussian peaks to fit single, double, or triple peaks." & vbCrLf & vbCrLf & _
                "" & vbCrLf & vbCrLf & _
                "" & vbCrLf & _
                "The Gaussian peaks should be dragged and resized to overlay the density profile peaks you want to fit. To obtain the best fit, you may want to Maximize the Window to assist in visually overlaying the peaks." & vbCrLf & vbCrLf & _
                "" & vbCrLf & vbCrLf & _
                "After the Gaussian peaks have been overlaid on the density profile, press Enter to automatically estimate the locations of the baselines that best fit the density profile for those peaks. Confirm visually that the new baseline locations are acceptable. Additional sessions using the Resolve Peaks feature can allow additional peaks to be resolved for that lane."

            ' Per the text, x is the row distance from the gel edge and y is the pixel sum across
            ' that row. For example, a row with values 10, 20 and 30 is saved with y = 60.
            Case "mnuHelpGelSavexy"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensitySaveXY
                LabelHelpGeneral1.Text = "Save Density Profile as (x,y) Data"
                ' The body describes x as row distance and y as row sum, and the second paragraph
                ' names plain text as the saved format.
                LabelHelpGeneral2.Text = "This features allows the (x,y) data values that make up the Density Profile to be saved to a file. The x values represent the row distances from the edge of the gel, and the y values represent the pixel sums across each row of the lane." & vbCrLf & vbCrLf & _
                "The data can be saved in (x,y) Text format, that can later be imported into a graphing or spreadsheet program for further analysis or presentation."

            ' This topic has the same picture and text as mnuHelpGelCopyScreenImage, so keep the
            ' two in step.
            Case "mnuHelpGelSaveImage"
                ' The menu item is named SaveImage, but the title and body describe copying the
                ' screen to the clipboard. They are word for word the same as the
                ' mnuHelpGelCopyScreenImage topic.
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityCopyScreen
                LabelHelpGeneral1.Text = "Copy Screen Image to Clipboard"
                LabelHelpGeneral2.Text = "This feature allows the current screen image to be copied to the clipboard." & vbCrLf & vbCrLf & _
                "The image can then be Pasted into another program (presentation program, word processor, graphics, etc.)."

            ' This topic reuses the per-mode pictures of mnuHelpGelCopyingSegments. Only the
            ' wording differs, and it is built from cGelModeText1.
            Case "mnuHelpGelCopyCurrentSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCopyLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCopySegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpCopyDotBlots
                End If
                ' The title and body use cGelModeText1 rather than the cGelModeText3 and
                ' cGelModeText4 used by the earlier copying topic, so a different shared value
                ' must be set for this wording.
                LabelHelpGeneral1.Text = "Copy Current " & cGelModeText1
                ' The second paragraph is the highlighting hint that the Delete Current and Align
                ' topics repeat. An edit to it should be made in all three places.
                LabelHelpGeneral2.Text = "Use this option to create an additional " & cGelModeText1 & " with the same width and height properties as the currently selected (highlighted) " & cGelModeText1 & "." & vbCrLf & vbCrLf & _
                "" & cGelModeText1 & " Boxes can be highlighted by moving the mouse cursor over the box, or by clicking on the name of the " & cGelModeText1 & " Box in the setup grid at the right side of the analysis window."

            ' This topic reuses the per-mode pictures of mnuHelpGelDeletingSegments. Only the
            ' wording differs.
            Case "mnuHelpGelDeleteCurrentSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteDotBlots
                End If
                ' The title and body use cGelModeText1, and the second paragraph is the same
                ' highlighting hint as in the Copy Current topic.
                LabelHelpGeneral1.Text = "Delete Current " & cGelModeText1
                LabelHelpGeneral2.Text = "Use this option to delete the currently selected (highlighted) " & cGelModeText1 & "." & vbCrLf & vbCrLf & _
                "" & cGelModeText1 & " Boxes can be highlighted by moving the mouse cursor over the box, or by clicking on the name of the " & cGelModeText1 & " Box in the setup grid at the right side of the analysis window."

            ' Unlike the single-delete topics, this one has its own Delete All picture for each
            ' mode.
            Case "mnuHelpGelDeleteAllSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteAllLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteAllSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpDeleteAllDotBlots
                End If
                ' The title uses cGelModeText2 while the body uses cGelModeText4, so both values
                ' must be set for the current mode for the topic to read correctly.
                LabelHelpGeneral1.Text = "Delete All " & cGelModeText2
                ' The body is a single sentence with no paragraph breaks, unlike the Copy Current
                ' and Delete Current topics.
                LabelHelpGeneral2.Text = "Use this option to delete all currently defined " & cGelModeText4 & "."

            ' One picture serves all modes; only the wording follows cGelModeText2, cGelModeText4
            ' and cGelModeText1.
            Case "mnuHelpGelSlideAllSegments"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpSlide
                LabelHelpGeneral1.Text = "Slide All " & cGelModeText2
                ' The continuation line is indented further than usual but still belongs to the
                ' same statement. Per the text, small arrows give small shifts and large arrows
                ' give large ones, and the second paragraph ties this to loaded saved positions.
                LabelHelpGeneral2.Text = "Use this option shift the positions of all currently defined " & cGelModeText4 & ". The small arrows are for small movements and the large arrows are for large movements." & vbCrLf & vbCrLf & _
                                                       "This feature can be especially useful when analyzing multiple gel images where saved " & cGelModeText1 & " positions have been loaded, and there is a slight shift in the " & cGelModeText1 & " positions between images."

            ' This topic reuses the per-mode pictures of mnuHelpGelAligningSegments. The title and
            ' body are written for every mode.
            Case "mnuHelpGelAlignSegments"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpAlignLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpAlignSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpAlignDotBlots
                End If
                ' The title uses cGelModeText4. The body uses cGelModeText4 once and then
                ' cGelModeText1, so both must be set.
                LabelHelpGeneral1.Text = "Align " & cGelModeText4
                LabelHelpGeneral2.Text = "Use this option to align all " & cGelModeText4 & " with respect to the currently selected (highlighted) " & cGelModeText1 & ". Alignment can be with respect to either position or size of the selected " & cGelModeText1 & "." & vbCrLf & vbCrLf & _
                "" & cGelModeText1 & " Boxes can be highlighted by moving the mouse cursor over the box, or by clicking on the name of the " & cGelModeText1 & " Box in the setup grid at the right side of the analysis window."

            ' The picture and the body are chosen in separate passes over iGelScanMode, while the
            ' title is always set. A mode outside 1 to 3 therefore shows a new title above the
            ' previous topic's picture and body.
            Case "mnuHelpGelDrawingMethod"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelSetupHelpDrawingLane
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelSetupHelpDrawingSeg
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelSetupHelpDrawingDot
                End If
                ' The title is written for every mode before the body is chosen. It therefore
                ' changes even when the mode matches neither body branch.
                LabelHelpGeneral1.Text = cGelModeText3 & " Drawing Method"
                ' Lane mode describes clone drawing with horizontal offsets only, while modes 2
                ' and 3 share one text covering columns, rows and both offsets. A new mode value
                ' would need its own branch, or no body is written for it.
                If iGelScanMode = 1 Then
                    ' The extra line breaks after the first paragraph set the vertical gap before
                    ' the Clone Drawing Mode paragraph. The mode 2 and 3 text below uses the same
                    ' spacing.
                    LabelHelpGeneral2.Text = "Standard Drawing Mode: This method allows the user to draw each lane box individually by simply clicking and dragging the mouse cursor. The lane boxes can also be re-sized and moved individually." & vbCrLf & vbCrLf & _
                                            "" & vbCrLf & vbCrLf & vbCrLf & _
                                        "Clone Drawing Mode: This method duplicates the single user defined lane box at specified horizontal offsets. Re-sizing or moving any lane box will re-size and move all other lanes on the image." & vbCrLf & vbCrLf & _
                                            "Lanes: This is the total number of lane boxes to be drawn on the image when using Clone Drawing Mode. The lanes value can also be adjusted from the Options Menu during lane drawing." & vbCrLf & vbCrLf & _
                                            "Horizontal Spacing (Pixels): This is the horizontal offset (in scanner pixel units) between lane boxes in Clone Drawing Mode. The horizontal spacing value can also be adjusted from the Options Menu during lane drawing." & vbCrLf & vbCrLf & _
                                            "Note: Clone Drawing Mode can be toggled On and Off during the lane drawing process to allow for individual adjustment of lane positions and sizes."
                End If
                ' Or evaluates both comparisons here; with plain integer tests, that gives the
                ' same result as OrElse.
                If iGelScanMode = 2 Or iGelScanMode = 3 Then
                    ' This body uses cGelModeText3 once and cGelModeText1 everywhere else, so both
                    ' values must be set for the current mode. Its spacing between paragraphs
                    ' matches the lane text above.
                    LabelHelpGeneral2.Text = "Standard Drawing Mode: This method allows the user to draw each " & cGelModeText3 & " Box individually by simply clicking and dragging the mouse cursor. The " & cGelModeText1 & " Boxes can also be re-sized and moved individually." & vbCrLf & vbCrLf & _
                    "" & vbCrLf & vbCrLf & vbCrLf & _
                "Clone Drawing Mode: This method duplicates the single user defined " & cGelModeText1 & " Box at specified horizontal and vertical offsets. Re-sizing or moving any " & cGelModeText1 & " will re-size and move all other " & cGelModeText1 & " on the image." & vbCrLf & vbCrLf & _
                    "Columns | Rows: This is the total number of " & cGelModeText1 & " columns and rows to be drawn on the image when using Clone Drawing Mode. The number of columns and rows can also be adjusted from the Options Menu during " & cGelModeText1 & " drawing." & vbCrLf & vbCrLf & _
                    "Horizontal | Vertical Spacing (Pixels): This is the horizontal and vertical offset (in scanner pixel units) between each " & cGelModeText1 & " in Clone Drawing Mode. These values can also be adjusted from the Options Menu during segment drawing." & vbCrLf & vbCrLf & _
                    "Note: Clone Drawing Mode can be toggled On and Off during the " & cGelModeText1 & " drawing process to allow for individual adjustment of " & cGelModeText1 & " positions and sizes."
                End If

            ' This topic has no picture in any mode. The body follows the same lane versus segment
            ' and dot blot split as the drawing method topic, and it is left unchanged for other
            ' modes.
            Case "mnuHelpGelSegmentCloneDrawingSettings"
                PictureBoxHelpGeneral.Image = Nothing
                ' The title is built from cGelModeText1 and written in every mode, before the body
                ' is chosen.
                LabelHelpGeneral1.Text = cGelModeText1 & " Clone Drawing Settings"
                ' The lane text mentions only the number of lanes and the horizontal spacing,
                ' which matches the lane wording of the drawing method topic.
                If iGelScanMode = 1 Then
                    LabelHelpGeneral2.Text = "Use this option to modify the " & cGelModeText1 & " Clone Drawing Settings." & vbCrLf & vbCrLf & _
            "The number of " & cGelModeText2 & " and the horizontal spacing of the " & cGelModeText2 & " can be adjusted."
                End If
                ' Modes 2 and 3 add columns, rows and vertical spacing, which matches the Columns
                ' | Rows paragraph of the drawing method topic for those modes.
                If iGelScanMode = 2 Or iGelScanMode = 3 Then
                    LabelHelpGeneral2.Text = "Use this option to modify the " & cGelModeText1 & " Clone Drawing Settings." & vbCrLf & vbCrLf & _
            "The number of " & cGelModeText1 & " columns and " & cGelModeText1 & " rows can be adjusted, along with the horizontal and vertical spacing of the " & cGelModeText2 & "."
                End If

            ' This topic has no branch on iGelScanMode, so the same title and caution text appear
            ' in every mode.
            Case "mnuHelpGelMWCalculationMethod"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "MW Calculation Method"
                ' The caution follows from the logarithm: a fit error of 0.1 in log10(MW) changes
                ' the computed MW by a factor of 10^0.1, about 1.26, so a small shift in Y
                ' Position moves MW by roughly a quarter.
                LabelHelpGeneral2.Text = "Use this option to change the method for fitting the unknown molecular weight values to the known molecular weight values in the final gel results." & vbCrLf & vbCrLf & _
                "Caution: When calculating Molecular Weight values based on the log of MW, small differences in Y Position can cause large differences in calculated MW values."

            ' The title and body use only cGelModeText1. The picture is shared with the Hide/Show
            ' Segment Labels topic.
            Case "mnuHelpGelSegmentLabelPositions"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpLabelPositions
                LabelHelpGeneral1.Text = cGelModeText1 & " Label Positions"
                LabelHelpGeneral2.Text = "Use this option to move the positions of the " & cGelModeText1 & " Labels to allow band features to be viewed without being covered by the " & cGelModeText1 & " Labels." & vbCrLf & vbCrLf & _
                "In addition, the " & cGelModeText1 & " Labels can be hidden."

            ' This topic shares gelHelpLabelPositions with mnuHelpGelSegmentLabelPositions, and
            ' each text points to the other feature.
            Case "mnuHelpGelHideShowSegmentLabels"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpLabelPositions
                LabelHelpGeneral1.Text = "Hide/Show " & cGelModeText1 & " Labels"
                ' The second paragraph points back to the Label Positions feature, just as that
                ' topic's second paragraph points here.
                LabelHelpGeneral2.Text = "Use this option to switch between Hiding and Showing the " & cGelModeText1 & " Labels. This feature can be useful to allow band features to be viewed without being obscured by the " & cGelModeText1 & " Labels." & vbCrLf & vbCrLf & _
                "In addition, the " & cGelModeText1 & " Label Positions can be modified."

            Case "mnuHelpGelSetDigitizingSpeed"
                PictureBoxHelpGeneral.Image = My.Resources.gelSetupHelpSpeed
                ' The title is a literal, and the topic has no mode dependence.
                LabelHelpGeneral1.Text = "Digitizing Speed"
                ' Four extra line breaks separate the Standard and Turbo paragraphs. Changing
                ' their count moves the Turbo paragraph within the label.
                LabelHelpGeneral2.Text = "Standard: This mode displays the gel digitizing process as the image is being digitized." & vbCrLf & vbCrLf & _
                "" & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                "Turbo: This mode does not display the gel digitizing process as the image is being digitized. This mode can be used when maximum digitizing speed is required."

            Case "mnuHelpGelSetMainImageView"
                PictureBoxHelpGeneral.Image = My.Resources.gelSetupHelpView
                LabelHelpGeneral1.Text = "Main Image View"
                ' Per the text, Stretch to Fit changes only how the image is displayed. The
                ' digitized data values are the same under both view settings.
                LabelHelpGeneral2.Text = "Maintain Aspect Ratio: This method maintains the original image aspect ratio in the main image viewing area. Although the image may not fill the entire viewing area, the image can be zoomed to increase the size of the image within the viewing area. Note: Image digitizing may be slower while image is zoomed." & vbCrLf & vbCrLf & _
                "Stretch to Fit: This method stretches the image to fill the entire main viewing window, making full use of the entire image viewing area. Although this method may cause some images to appear distorted, the actual digitized data values will not be affected by the stretching."

            Case "mnuHelpGelDistanceMeasuringTool"
                PictureBoxHelpGeneral.Image = My.Resources.gelButtonHelpMeasure
                ' This topic uses a gelButtonHelp picture, like the drawing topic, rather than a
                ' gelHelp one.
                LabelHelpGeneral1.Text = "Distance Measuring Tool"
                ' Per the text, inch and centimetre readings depend on the image dpi. For example,
                ' 300 pixels at 300 dpi is 1 inch, or 2.54 cm. Images without a dpi value give
                ' pixels only.
                LabelHelpGeneral2.Text = "This tool may be used to measure distance on the image in the horizontal (x), vertical (y), and combined (z) directions. Simply click the mouse at the point where you want to begin the measurement, and drag the mouse cursor to any point on the image. The data can be displayed in pixels, inches, or centimeters (inches and centimeters measurements depend upon the dpi value of the original image which may not be available in some images)."

            Case "mnuHelpGelHideShowYPositionLines"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpHideYPosition
                LabelHelpGeneral1.Text = "Hide/Show Y Position Lines"
                ' The body is a single sentence with no mode text. The Hide/Show Segment Labels
                ' topic uses the same wording pattern.
                LabelHelpGeneral2.Text = "Use this option to switch between Hiding and Showing the Y Position Lines. This feature can be useful to allow band features to be viewed without being obscured by the Y Position Lines."

            Case "mnuHelpGelExpandReduceResultsGrid"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpExpandGrid
                LabelHelpGeneral1.Text = "Expand/Reduce Results Grid"
                ' Per the text, this option changes only how many rows are shown in the Results
                ' Grid.
                LabelHelpGeneral2.Text = "Use this option to increase or decrease the number of rows displayed in the Results Grid."

            Case "mnuHelpGelSetScreenColors"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpColors
                LabelHelpGeneral1.Text = "Set Screen Colors"
                ' The second sentence lists six selectable colors, two of which take their names
                ' from cGelModeText1. The continuation line is indented to align with the text
                ' above it.
                LabelHelpGeneral2.Text = "Use this option to change the current Screen Colors used by the software." & vbCrLf & vbCrLf & _
                                         "The Crosshair Color, " & cGelModeText1 & " Box Color, " & cGelModeText1 & " Box Highlight Color, Density Profile Peak Color1, Density Profile Peak Color 2, and Density Profile Peak Drag Color can be selected. Setting these display options can be useful in making some objects more visible on the screen."

            ' xyHelpInfo is the only picture in this handler without a gel prefix. It still has to
            ' exist in My.Resources, or the file does not build.
            Case "mnuHelpGelCurrentSettingsAndImageInfo"
                PictureBoxHelpGeneral.Image = My.Resources.xyHelpInfo
                LabelHelpGeneral1.Text = "Current Settings and Image Info"
                LabelHelpGeneral2.Text = "Use this option to display the current analysis and setup options that have been selected, and information regarding the current image."

            ' This topic has the same picture and text as mnuHelpGelSaveImage, so keep the two in
            ' step.
            Case "mnuHelpGelCopyScreenImage"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpDensityCopyScreen
                LabelHelpGeneral1.Text = "Copy Screen Image to Clipboard"
                ' This text must stay word for word the same as the Save Image topic's text, as
                ' noted above.
                LabelHelpGeneral2.Text = "This feature allows the current screen image to be copied to the clipboard." & vbCrLf & vbCrLf & _
                "The image can then be Pasted into another program (presentation program, word processor, graphics, etc.)."

            Case "mnuHelpGelSaveGelData"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpSave
                LabelHelpGeneral1.Text = "Save Gel Data"
                ' Per the text, data can go to a text file or to the clipboard, and the second
                ' paragraph names programs that can read the saved file.
                LabelHelpGeneral2.Text = "Use this option to Save the Gel Data values to a standard text data file (or the clipboard)." & vbCrLf & vbCrLf & _
                "The saved data file can then be read into other programs, such as spreadsheet, data analysis, or graphics software."

            ' This is the same page as mnuHelpGelSavingSegmentPositions; edit both together.
            Case "mnuHelpGelSaveSegmentPositions"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveSegments
                End If
                ' Keep this title and the body below in step with the Saving Segment Positions
                ' topic, including their use of cGelModeText3.
                LabelHelpGeneral1.Text = "Saving " & cGelModeText3 & " Box Positions"
                LabelHelpGeneral2.Text = "After the " & cGelModeText3 & " Boxes have been defined, their positions can be saved by selecting Save Positions from the Options Menu or Toolbar." & vbCrLf & vbCrLf & _
                "This feature is useful for saving and restoring the " & cGelModeText3 & " Box positions if multiple images with similar band patterns are to be analyzed, or if the original gel is to be re-analyzed."

            ' This is the same page as mnuHelpGelLoadingSegmentPositions; edit both together.
            Case "mnuHelpGelLoadSegmentPositions"
                If iGelScanMode = 1 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpLoadLanes
                End If
                If iGelScanMode = 2 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpLoadSegments
                End If
                If iGelScanMode = 3 Then
                    PictureBoxHelpGeneral.Image = My.Resources.gelHelpLoadDotBlots
                End If
                ' Keep this title and the body below in step with the Loading Segment Positions
                ' topic.
                LabelHelpGeneral1.Text = "Loading " & cGelModeText3 & " Box Positions"
                LabelHelpGeneral2.Text = "Previously saved " & cGelModeText3 & " Box positions can be loaded to the current gel image by selecting Save Positions from the Options Menu or Toolbar. Loading previously saved " & cGelModeText3 & " Box positions will delete the current " & cGelModeText3 & " Box positions on the gel." & vbCrLf & vbCrLf & _
                "This feature is useful for saving and restoring the " & cGelModeText3 & " Box positions if multiple images with similar band patterns are to be analyzed, or if the original gel is to be re-analyzed."

            Case "mnuHelpGelSaveIntensityCalibrationData"
                PictureBoxHelpGeneral.Image = My.Resources.gelHelpSaveCalibration
                LabelHelpGeneral1.Text = "Save Intensity Calibration Data"
                ' The body is two literal paragraphs, and the topic has no mode dependence.
                LabelHelpGeneral2.Text = "Use this option to save the intensity calibration data for the current gel." & vbCrLf & vbCrLf & _
                "The saved calibration file can then be used at a future time for this gel image or another similar gel image."

            Case "mnuHelpGelAnalyzingGels"
                ' From here to the end, most topics have no illustration and clear the picture for
                ' the reason given at mnuHelpGelDefiningBackground.
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Analyzing Gels"
                ' The two paragraphs are plain literals with no mode text. The later Experimental,
                ' Obtaining the Image and Software Analysis topics describe the three steps in
                ' order.
                LabelHelpGeneral2.Text = "This software is designed as a general tool for extracting quantitative data from gel images. As with any tool, the accuracy of the results can be largely dependent upon how that tool is used." & vbCrLf & vbCrLf & _
                "The accuracy of the data is not only a function of the software, but is also dependent upon the original conditions of the experiment, the quality of the image, as well as the set-up processes and interaction performed by the user. Additional inherent limitations exist in converting image information to digital data, and thus the accuracy and precision of the data should not be assumed by the user."

            Case "mnuHelpGelExperimental"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Experimental"
                ' Each list item ends with a single vbCrLf, so the items sit on consecutive lines.
                ' The vbCrLf & vbCrLf pairs set the list apart from the lead-in and the closing
                ' sentence.
                LabelHelpGeneral2.Text = "The Experimental portion is the first and most important step to accurately quantifying a gel. Accurately quantifying a gel may be difficult or impossible if one or more of these conditions are present..." & vbCrLf & vbCrLf & _
                                        "- Non-Linear dyes (or other indicator methods)" & vbCrLf & _
                                        "- Band saturation" & vbCrLf & _
                                        "- Overlapping bands or 'smiling' bands" & vbCrLf & _
                                        "- Tilted lanes or bands" & vbCrLf & _
                                        "- Smudged bands" & vbCrLf & _
                                        "- etc." & vbCrLf & vbCrLf & _
                                        "It is essential that these potential problems be minimized in order to obtain accurate analysis results."

            Case "mnuHelpGelObtainingTheImage"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Obtaining the Image"
                ' Six list items are separated by single line breaks with no closing paragraph, so
                ' the label text ends on the last item.
                LabelHelpGeneral2.Text = "Obtaining a good image is the second important step to accurately quantifying a gel. Whether the image is obtained with a scanner, a digital camera, or other image input device; the image should be..." & vbCrLf & vbCrLf & _
                                        "- Scanned straight with no significant tilt" & vbCrLf & _
                                        "- Right side up with gel bands migrating up or down (not sideways)" & vbCrLf & _
                                        "- Not saturated" & vbCrLf & _
                                        "- Near the middle of the dynamic range of the scanner" & vbCrLf & _
                                        "- Reasonably high resolution (generally 150 - 600 dpi)" & vbCrLf & _
                                        "- Saved in a compatible image format (TIFF, BMP, JPG, etc.)"

            Case "mnuHelpGelSoftwareAnalysis"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Software Analysis"
                ' cGelModeText4 is the only mode-dependent word in this long body. The second
                ' paragraph is a plain literal.
                LabelHelpGeneral2.Text = "The Software Analysis is the third important step to accurately quantifying a gel. If the Experimental or Obtaining the Image steps were not performed properly, then no software analysis will be able to obtain accurate results. In addition, user interaction with the software in selecting the Gel Analysis Mode, Gel Analysis Options, and properly defining  the " & cGelModeText4 & " is essential to obtaining accurate results." & vbCrLf & vbCrLf & _
                                         "Although this software is designed to be intuitive, please let us know if you have any questions or need assistance using this software."

            Case "mnuHelpGelResultsGrid"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Results Grid"
                ' The body has three paragraphs whose continuation lines are indented but belong
                ' to one statement. It mentions the Expand/Reduce and Save buttons described by
                ' their own topics.
                LabelHelpGeneral2.Text = "The Results Grid is located at the bottom of the analysis window. Click on the Results Grid column headings for information regarding each gel parameter." & vbCrLf & vbCrLf & _
                        "The digitized gel results displayed in this grid can be used to estimate concentrations, relative mobility, and molecular weight values for each segment. The size of the Results Grid can be expanded or reduced by clicking the Expand/Reduce Grid button located above the grid." & vbCrLf & vbCrLf & _
                        "The gel data can be saved to the clipboard or saved to a text file by selecting the Save to Clipboard or Save to File button located above the Results Grid."

            Case "mnuHelpGelResultsGridDataDefinitions"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Results Grid Data Definitions"
                ' This single sentence repeats the first sentence of the Results Grid topic's
                ' first paragraph.
                LabelHelpGeneral2.Text = "Click on the Results Grid column headings for information regarding each gel parameter."

            ' This text says "segment" in every mode instead of using a cGelModeText value.
            Case "mnuHelpGelSegmentLabels"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Segment Labels"
                ' The body is one literal sentence naming three ways to edit a label.
                LabelHelpGeneral2.Text = "Segment Labels can be edited by double clicking the segment name in the results grid, the setup grid, or double clicking directly on the segment label."

            ' Per the text, a least squares fit needs at least two entered concentrations, and
            ' entering zero removes a calibration value. The curve topics below state the same
            ' two-value minimum.
            Case "mnuHelpGelCalibratingConcentrationValues"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Calibrating Concentration Values"
                ' Per the text, entered values are marked with an asterisk in the grid. The third
                ' paragraph points to the Concentration Curve topic.
                LabelHelpGeneral2.Text = "The Concentration values can be calibrated by double clicking on the Concentration value for the Segment of known Concentration, and entering that Concentration value. Entered values will be indicated by an asterisk." & vbCrLf & vbCrLf & _
                                         "Once two or more Concentration values have been entered, a least squares equation will be used to fit the Concentrations of the remaining Segments. To erase a calibration value for a Segment that has been entered, double click that Concentration value for the segment and enter zero (0)." & vbCrLf & vbCrLf & _
                                         "A Concentration Curve can be displayed by clicking the Show Concentration button above the results grid."

            Case "mnuHelpGelCalibratingMolecularWeightValues"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Calibrating Molecular Weight Values"
                ' Per the text, the MW fit is made against Y position. The Log(MW) warning repeats
                ' the caution in the MW Calculation Method topic, so keep the two consistent.
                LabelHelpGeneral2.Text = "The Molecular Weight values can be calibrated by double clicking on the Mol Weight value for the Segment of known MW, and entering the MW value. Entered values will be indicated by an asterisk. To erase a calibration value for a Segment that has been entered, double click that Concentration value for the segment and enter zero (0)." & vbCrLf & vbCrLf & _
                                         "Once two or more MW values have been entered, a least squares equation will be used to fit the MW relative to the Y position of the remaining Segments. Several options for the MW Calculation Method are available from the Options Menu. MW values as a function of the Log(MW) may contain large errors, as small differences in position can equate to large differences in MW due to the Log function." & vbCrLf & vbCrLf & _
                                         "A Molecular Weight Curve can be displayed by clicking the Show MW button above the results grid."

            Case "mnuHelpGelCalibratingRelativeMobilityValues"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Calibrating Relative Mobility Values"
                ' Per the text, relative mobility needs two defined positions, the start Y
                ' Position and the tracking dye Y Position, both set from the column heading.
                LabelHelpGeneral2.Text = "Clicking on the Rel Mobility column heading in the results grid allows the start Y Position and tracking dye Y Position can be defined. These positions will be used to calcualte the relative mobility for each segment."

            Case "mnuHelpGelEditingYPositionValues"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Editing Y Position Values"
                ' Per the text, Y Position can be changed either in the grid or by dragging the
                ' dashed line, but only inside the Segment box.
                LabelHelpGeneral2.Text = "The Y Positions can be modified by double clicking on the Y Position value in the results grid, or by using the mouse to drag the dashed Y Position line up or down inside the Segment box."

            Case "mnuHelpGelNormalize"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Normalize"
                ' Per the text, normalization is relative to one segment chosen by the user and
                ' can be undone.
                LabelHelpGeneral2.Text = "The Pixel Total values for all segments can be Normalized to a user defined segment by clicking the Normalize button above the results grid. Normalization can be undone."

            ' Per the text, the curve is drawn only once two or more known concentrations are
            ' entered. With fewer than two, no fit is shown.
            Case "mnuHelpGelConcentrationCurve"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Concentration Curve"
                ' Per the text, the least squares equation is shown at the top of the graph. The
                ' Molecular Weight Curve topic uses the same sentence.
                LabelHelpGeneral2.Text = "Clicking the Show Concentration button above the results grid will display a least squares fit of the Concentrations (based on Pixel Total) for all segments as calculated relative to any standard Concentration values that have been entered for known segments." & vbCrLf & vbCrLf & _
                "2 or more segments of known Concentrations must be entered before the least squares fit can be applied and the results displayed. The least squares equation will be displayed at the top of the graph."

            ' Per the text, the molecular weight fit uses Y Position and needs at least two known
            ' values, the same rule as for the concentration curve.
            Case "mnuHelpGelMolecularWeightCurve"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Molecular Weight Curve"
                ' This text mirrors the Concentration Curve topic, with Y Position taking the
                ' place of Pixel Total.
                LabelHelpGeneral2.Text = "Clicking the Show MW button above the results grid will display a least squares fit of the Molecular Weight (based on Y Position) for all segments as calculated relative to any standard Molecular Weight values that have been entered for known segments." & vbCrLf & vbCrLf & _
                "2 or more segments of known Molecular Weight must be entered before the least squares fit can be applied and the results displayed. The least squares equation will be displayed at the top of the graph."

            ' The body depends on mode because, per the text, lanes return to the Density Profile
            ' screen, while segments and dot blots return to drawing. The title is set for every
            ' mode, but the body only for modes 1 to 3.
            Case "mnuHelpGelGoBack"
                PictureBoxHelpGeneral.Image = Nothing
                ' The title is written before iGelScanMode is tested, so it updates in every mode.
                LabelHelpGeneral1.Text = "Go Back"
                If iGelScanMode = 1 Then
                    ' Per the text, going back in lane mode erases only some of the Results data.
                    LabelHelpGeneral2.Text = "Clicking the Go Back button above the results grid will go back to the Density Profile screen. Going Back to the Density Profile will erase some of the Results data currently in memory."
                End If
                If iGelScanMode = 2 Or iGelScanMode = 3 Then
                    ' Per the text, in modes 2 and 3 going back erases all Results data in memory.
                    ' cGelModeText3 appears twice in this text.
                    LabelHelpGeneral2.Text = "Clicking the Go Back button above the results grid will go back to the " & cGelModeText3 & " Drawing screen. Going Back to " & cGelModeText3 & " Drawing will erase the Results data currently in memory."
                End If

            ' This text names lanes, segments and dot blots directly rather than using the mode
            ' text, so it reads the same in every mode.
            Case "mnuHelpGelHelpfulAnalysisHints"
                PictureBoxHelpGeneral.Image = Nothing
                LabelHelpGeneral1.Text = "Helpful Analysis Hints"
                ' Three literal paragraphs are joined on one source line. The third limits the
                ' background correction advice to segments and dot blots.
                LabelHelpGeneral2.Text = "When drawing Lanes, draw the lane limits well above and below the end of the lane." & vbCrLf & vbCrLf & "When drawing Lanes or Segments, draw the box wide enough to encompass all of the pixels to be included with that band." & vbCrLf & vbCrLf & "Use background corrections for Segments and Dot Blots."

            ' Every item in the Handles list has a matching Case below. This branch is reached
            ' only when a handled item's Name and its Case string disagree, or when an item is
            ' added to Handles without a Case. In that event the window closes rather than showing
            ' the previous topic's text under a new menu choice.
            Case Else
                ' Closing ends this help window instead of leaving stale text. Control then
                ' returns here and continues to the Exit Sub below.
                Me.Close()
        End Select

        ' This Exit Sub is what keeps a successful topic from falling through into ErrHandler.
        ' Without it, the error handler would run after every normal click.
        Exit Sub

' This label is reached only through On Error GoTo, because every normal path leaves at the Exit
' Sub above.
ErrHandler:
        ' cLocation is assigned before the call so the name of this routine is already in place
        ' when GeneralErrorHandler runs. Keep this text in step if the form or the routine is
        ' renamed.
        cLocation = "formGelHelp: ShowGelHelpGeneral"
        ' When GeneralErrorHandler returns, the routine ends without Resume, so the help window
        ' stays open in whatever partly updated state the error left. An error raised inside
        ' GeneralErrorHandler while this handler is active is not caught here and passes to the
        ' caller.
        Call GeneralErrorHandler()

    End Sub
End Class
