' Turns a click on any of the XY help menu items into a help page on this form. The handler reads
' the clicked item's Name, makes the general panel take the place of the options panel, and then
' fills one picture box and two labels for that Name. Pictures come from the project's embedded
' resources through My.Resources. Titles and bodies are string literals with vbCrLf paragraph
' breaks. Three pages also depend on values held outside the routine and read at click time:
' iXYColorType for the data line color page, and iXYScanModeValue for the digitizing data and
' hints pages. A run-time error stores a location string in cLocation and passes control to
' GeneralErrorHandler.
Option Strict Off
Option Explicit On
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports DTI.ImageMan.Core

Partial Public Class formXYHelp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single Click handler for every XY help menu item. It picks the page from the sender's Name,
    ''' so each item in the Handles list needs a Case below with exactly that Name. If an item is
    ''' renamed in the designer without updating its Case, the click falls to Case Else and closes
    ''' the window.
    ''' </summary>
    Private Sub ShowXYHelpGeneral(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles mnuHelpXYDraggingIcons.Click, _
                mnuHelpXYCrosshairMovement.Click, _
                mnuHelpXYDataLineColor.Click, _
                mnuHelpXYGridLineColor.Click, _
                mnuHelpXYLowestXAxisTickMark.Click, _
                mnuHelpXYHighestXAxisTickMark.Click, _
                mnuHelpXYLowestYAxisTickMark.Click, _
                mnuHelpXYHighestYAxisTickMark.Click, _
                mnuHelpXYPolarOriginLocation.Click, _
                mnuHelpXYPolarrthetaLocation.Click, _
                mnuHelpXYTiltedGraph.Click, _
                mnuHelpXYEndTheScan.Click, _
                mnuHelpXYUpperVerticalLimit.Click, _
                mnuHelpXYLowerVerticalLimit.Click, _
                mnuHelpXYFlatSpot.Click, _
                mnuHelpXYPauseBars.Click, _
                mnuHelpXYLineSideDivider.Click, _
                mnuHelpXYBeginTheScan.Click, _
                mnuHelpXYUpperRightCorner.Click, _
                mnuHelpXYLowerLeftCorner.Click, _
                mnuHelpXYDigitizingData.Click, _
                mnuHelpXYHelpfulDigitizingHints.Click, _
                mnuHelpXYAccuracyOfDigitizedData.Click, _
                mnuHelpXYPointAssignmentMethod.Click, _
                mnuHelpXYManualPointAssignment.Click, _
                mnuHelpXYBarGraphType.Click, _
                mnuHelpXYLineFollowSide.Click, _
                mnuHelpXYLineFollowDirection.Click, _
                mnuHelpXYAutomaticXIncrements.Click, _
                mnuHelpXYChangeLineSideAndDirection.Click, _
                mnuHelpXYClearPauseBars.Click, _
                mnuHelpXYAdjustXDataSpacing.Click, _
                mnuHelpXYSetDigitizingResolution.Click, _
                mnuHelpXYSetDigitizingSpeed.Click, _
                mnuHelpXYSetDataEraserSize.Click, _
                mnuHelpXYSetVerticalSearchWindowSize.Click, _
                mnuHelpXYSetSymbolSearchWindowSize.Click, _
                mnuHelpXYSetDataLineColor.Click, _
                mnuHelpXYSetScreenColors.Click, _
                mnuHelpXYSlideAllAxisSetupIcons.Click, _
                mnuHelpXYCurrentSettingsAndImageInfo.Click, _
                mnuHelpXYCopyScreenImage.Click, _
                mnuHelpXYSaveCurrentxyData.Click, _
                mnuHelpXYClearCurrentxyData.Click, _
                mnuHelpXYSaveAxisSetupParameters.Click, _
                mnuHelpXYLoadAxisSetupParameters.Click, _
                mnuHelpXYFlatSpotGrid.Click, _
                mnuHelpXYSetMainImageView.Click, _
                mnuHelpXYRelocateSetupIcons.Click

        ' Any run-time error in the body jumps to label 2 at the bottom. An error partway through
        ' a Case can leave the new picture showing with the previous page's labels.
        On Error GoTo 2

            ' DirectCast throws if the sender is not a ToolStripMenuItem, and that error goes to
            ' the error handler instead of showing a page. cHelpPage is not declared in this
            ' routine and is overwritten on every click.
            cHelpPage = DirectCast(sender, ToolStripMenuItem).Name

            ' Switches from the options panel to the general panel. PanelHelpGeneral is made
            ' visible only when the options panel was visible. Otherwise its visibility is left as
            ' it was.
            If PanelHelpOptions.Visible = True Then
                ' Both assignments run together, and only when the options panel was showing. If
                ' neither panel was visible, nothing here shows the general panel, and the Select
                ' below still writes the page into it.
                PanelHelpOptions.Visible = False
                ' The general panel is shown only after the options panel is hidden, so this step
                ' does not leave both panels visible at once.
                PanelHelpGeneral.Visible = True
            End If
            ' Reset on every click, before the Select, because only the four axis tick mark pages
            ' turn the button back on. If this moved below the Select, it would hide the button on
            ' those pages too.
            ButtonHelpGeneralTimeDate.Visible = False

            ' Option Compare is not set, so the default binary comparison applies. Each Case must
            ' match the item Name exactly, including letter case, as in
            ' "mnuHelpXYPolarrthetaLocation".
            Select Case cHelpPage


                    'DIGITIZE MENU XY HELP'

                Case "mnuHelpXYDraggingIcons"
                    ' Every page follows the same three steps: set the picture, put the title in
                    ' LabelHelpGeneral1 and put the body text in LabelHelpGeneral2.
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpDragging
                    ' The title is its own literal and does not come from the menu item's caption,
                    ' so renaming the caption in the designer leaves this title unchanged.
                    LabelHelpGeneral1.Text = "Dragging Icons"
                    ' Two vbCrLf in a row end one paragraph and leave a single empty line before
                    ' the next. Most bodies in this routine use that spacing between paragraphs.
                    LabelHelpGeneral2.Text = "The setup icons can be dragged to their proper locations by clicking and holding the left mouse button while dragging the icon to the desired location. Fine icon movements can be achieved by pressing the keyboard arrow (or Ctrl+arrow) keys while the left mouse button remains depressed." & vbCrLf & vbCrLf & "Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment."

                ' Same three steps as the previous page. Its closing paragraph about the crosshair
                ' magnification is a copy of the literal on the Dragging Icons page, not a shared
                ' value, so a wording change has to be made in both places.
                Case "mnuHelpXYCrosshairMovement"
                    ' This page sets its own picture, so no image from the previously shown page
                    ' stays on it.
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpCrosshair
                    LabelHelpGeneral1.Text = "Crosshair Movement"
                    ' Here fine moves use the plain arrow keys and coarse moves use Ctrl+arrow.
                    ' The Dragging Icons text groups arrow and Ctrl+arrow together for fine moves,
                    ' and the two texts are edited separately.
                    LabelHelpGeneral2.Text = "The crosshair can be moved by clicking the left mouse button at the desired position. In addition, fine movements can be achieved using the keyboard arrow keys, while coarse movements can be achieved by pressing the Ctrl+arrow keys." & vbCrLf & vbCrLf & "Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment."

                ' iXYColorType is read when the item is clicked. The same menu item can therefore
                ' show different text over time. An open page does not refresh when the value
                ' changes later; it updates only on the next click.
                Case "mnuHelpXYDataLineColor"
                    ' Type 4 is the only color type with its own picture. Types 1 to 3 share
                    ' xyHelpDataLine and differ only in the body text below.
                    If iXYColorType = 4 Then
                        ' Each access to a My.Resources image property loads a new Image from the
                        ' embedded resource, and the picture box then shows that new object.
                        PictureBoxHelpGeneral.Image = My.Resources.xyHelpDataLine2
                    Else
                        ' This branch covers types 1, 2 and 3, and also any value outside 1 to 4.
                        ' An unexpected type therefore still gets a picture, even though no body
                        ' text is written for it.
                        PictureBoxHelpGeneral.Image = My.Resources.xyHelpDataLine
                    End If
                    ' The title stays Data Line Color for type 4 too, although that type's body
                    ' speaks of the background color.
                    LabelHelpGeneral1.Text = "Data Line Color"
                    ' The four Ifs are independent. For an iXYColorType other than 1 to 4, the
                    ' picture and title change but LabelHelpGeneral2 keeps the text of the page
                    ' shown before.
                    If iXYColorType = 1 Then _
                        LabelHelpGeneral2.Text = "Move the Color Icon so that it is exactly over the data line color. Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment. This step identifies the black or white color that UN-SCAN-IT will accept as data." & _
                                vbCrLf & vbCrLf & "The selected data line color will be displayed in the setup grid at the right side of the screen. Incorrectly identifying the data line color will result in errors during the digitizing process."
                    ' Types 1, 2 and 3 differ in one phrase of the first paragraph: black or
                    ' white, grayscale range, or color range. The second paragraph is the same
                    ' literal for all three.
                    If iXYColorType = 2 Then _
                        LabelHelpGeneral2.Text = "Move the Color Icon so that it is exactly over the data line color. Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment. This step identifies the grayscale range that UN-SCAN-IT will accept as data." & _
                                vbCrLf & vbCrLf & "The selected data line color will be displayed in the setup grid at the right side of the screen. Incorrectly identifying the data line color will result in errors during the digitizing process."
                    ' Trace for iXYColorType = 3: the picture test above takes the Else branch
                    ' (xyHelpDataLine), the Ifs for 1 and 2 fail, this one writes the color range
                    ' text, and the type 4 If fails. Exactly one body is written.
                    If iXYColorType = 3 Then _
                        LabelHelpGeneral2.Text = "Move the Color Icon so that it is exactly over the data line color. Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment. This step identifies the color range that UN-SCAN-IT will accept as data." & _
                                vbCrLf & vbCrLf & "The selected data line color will be displayed in the setup grid at the right side of the screen. Incorrectly identifying the data line color will result in errors during the digitizing process."
                    ' Unlike types 1 to 3, this text describes the background color, which is
                    ' excluded from data rather than accepted as data.
                    If iXYColorType = 4 Then _
                        LabelHelpGeneral2.Text = "Move the Color Icon so that it is exactly over the image background color. Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment. This step identifies the background color that UN-SCAN-IT will ignore and not accept as data." & _
                                vbCrLf & vbCrLf & "The selected background color will be displayed in the setup grid at the right side of the screen. Incorrectly identifying the background color will result in errors during the digitizing process."

                ' Unlike the Data Line Color page, this one does not read iXYColorType, so its
                ' picture and text are the same in every color mode.
                Case "mnuHelpXYGridLineColor"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpGridLine
                    LabelHelpGeneral1.Text = "Grid Line Color"
                    ' The body names two icons, Data and Grid, and both paragraphs are fixed text.
                    ' Nothing here depends on where the icons currently sit.
                    LabelHelpGeneral2.Text = "Move the Data Icon so that it is exactly over the data line color (this identifies the data line intensity). Move the Grid Icon so that it is exactly over a major grid line (this identifies the grid line intensity). Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the data line intensity or grid line intensity will result in errors following the data line during the digitizing process."

                Case "mnuHelpXYLowestXAxisTickMark"
                    ' ButtonHelpGeneralTimeDate is shown only on the four axis tick mark pages,
                    ' this Case and the next three. Every other page keeps it hidden from the
                    ' reset above the Select.
                    ButtonHelpGeneralTimeDate.Visible = True
                    ' Each of the four tick mark pages has its own picture resource (xyHelpXmin,
                    ' xyHelpXmax, xyHelpYmin or xyHelpYmax), matched to the axis end it describes.
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpXmin
                    LabelHelpGeneral1.Text = "Lowest X Axis Tick Mark"
                    ' The four tick mark bodies follow one template and differ only in the icon
                    ' name, the axis letter and the direction word, here lowest (leftmost). A
                    ' wording change has to be made in all four literals.
                    LabelHelpGeneral2.Text = "Move the X min Icon so that it is exactly over the lowest (leftmost) X axis scaling mark. The X min Icon should be located on a scaling mark where the X value is known (not on the data line where the X value is not known). Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the scaling marks will result in inaccurate values of the digitized data. The X min Icon should generally be placed over the center of the scaling mark for best precision and accuracy."

                ' Mirrors the previous page for the right end of the X axis, and turns the
                ' time/date button on the same way.
                Case "mnuHelpXYHighestXAxisTickMark"
                    ' Without this line the button would stay hidden on this page, because it was
                    ' already hidden before the Select on this click.
                    ButtonHelpGeneralTimeDate.Visible = True
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpXmax
                    LabelHelpGeneral1.Text = "Highest X Axis Tick Mark"
                    ' Differs from the lowest X text only in the words max, highest (rightmost)
                    ' and X max Icon.
                    LabelHelpGeneral2.Text = "Move the X max Icon so that it is exactly over the highest (rightmost) X axis scaling mark. The X max Icon should be located on a scaling mark where the X value is known (not on the data line where the X value is not known). Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the scaling marks will result in inaccurate values of the digitized data. The X max Icon should generally be placed over the center of the scaling mark for best precision and accuracy."

                ' Same pattern for the Y axis. The direction words change to bottom and top
                ' because the Y scaling marks run vertically.
                Case "mnuHelpXYLowestYAxisTickMark"
                    ButtonHelpGeneralTimeDate.Visible = True
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpYmin
                    LabelHelpGeneral1.Text = "Lowest Y Axis Tick Mark"
                    ' Differs from the X axis texts in naming Y and in using (bottom) for the
                    ' lowest mark.
                    LabelHelpGeneral2.Text = "Move the Y min Icon so that it is exactly over the lowest (bottom) Y axis scaling mark. The Y min Icon should be located on a scaling mark where the Y value is known (not on the data line where the Y value is not known). Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the scaling marks will result in inaccurate values of the digitized data. The Y min Icon should generally be placed over the center of the scaling mark for best precision and accuracy."

                ' Last of the four pages that show the time/date button. From the next Case on,
                ' pages go back to the plain three steps.
                Case "mnuHelpXYHighestYAxisTickMark"
                    ButtonHelpGeneralTimeDate.Visible = True
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpYmax
                    LabelHelpGeneral1.Text = "Highest Y Axis Tick Mark"
                    ' Uses (top) for the highest Y mark. Otherwise it is the same template as the
                    ' other three tick mark bodies.
                    LabelHelpGeneral2.Text = "Move the Y max Icon so that it is exactly over the highest (top) Y axis scaling mark. The Y max Icon should be located on a scaling mark where the Y value is known (not on the data line where the Y value is not known). Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the scaling marks will result in inaccurate values of the digitized data. The Y max Icon should generally be placed over the center of the scaling mark for best precision and accuracy."

                ' The polar pages do not set the time/date button, so it stays hidden here after
                ' the reset above the Select.
                Case "mnuHelpXYPolarOriginLocation"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpOrigin
                    ' The title is a plain literal. Only the body below builds a character through
                    ' Chr.
                    LabelHelpGeneral1.Text = "Polar Origin Location"
                    ' Chr converts codes above 127 through the current ANSI code page, so the
                    ' character shown for 216 depends on that code page. The same expression is
                    ' used again in the next Case, in both the title and the body.
                    LabelHelpGeneral2.Text = "Move the Origin Icon so that it is exactly over the origin (r=0, " & Chr(216) & "=0) of the polar coordinate system. Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the scaling marks will result in inaccurate values of the digitized data."

                ' This title is built at run time from three joined pieces, unlike most titles
                ' here, which are single literals.
                Case "mnuHelpXYPolarrthetaLocation"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpRTheta
                    LabelHelpGeneral1.Text = "Polar (r, " & Chr(216) & ") Location"
                    ' The body inserts Chr(216) in three places and the title in one, so this page
                    ' builds that character four times. All four places must change together if
                    ' the symbol changes.
                    LabelHelpGeneral2.Text = "Move the (r, " & Chr(216) & ") Icon so that it is exactly over an axis point or a data point where the (r, " & Chr(216) & ") value is known. Use the crosshair magnification in the upper right corner of the digitizing screen for precise alignment." & _
                            vbCrLf & vbCrLf & "Incorrectly identifying the scaling marks will result in inaccurate values of the digitized data. Scaling points with horizontal and vertical components of the (r, " & Chr(216) & ") location will be required for proper scaling."

                ' The 5 degree limit is fixed wording. Nothing in this routine measures or checks
                ' the tilt of the loaded image.
                Case "mnuHelpXYTiltedGraph"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpTilt
                    LabelHelpGeneral1.Text = "Tilted Graph"
                    ' Both paragraphs are shown together on one page. The second gives the rule
                    ' that the axis lines must be at right angles.
                    LabelHelpGeneral2.Text = "The software will correct the digitized data for graphs that are slightly tilted (i.e. images where the axes are not parallel to the edges of the image). However, graphs that are tilted more than 5 degrees may cause errors in the digitized data, and should be scanned again, or rotated to the proper alignment using your scanner or image processing software." & _
                            vbCrLf & vbCrLf & "Although UN-SCAN-IT will correct for tilted graphs, graphs that have no tilt or a very small tilt will product the most accurate and symmetric digitized data. The axis lines must be orthogonal (i.e. at right angles to each other) to obtain accurate results."

                ' The upper and lower limit pages mirror each other. One uses ABOVE and highest,
                ' the other BELOW and lowest, and too high and too low swap places in the second
                ' paragraph.
                Case "mnuHelpXYUpperVerticalLimit"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpULim
                    LabelHelpGeneral1.Text = "Upper Vertical Limit"
                    LabelHelpGeneral2.Text = "Move the Upper Limit Icon to a vertical location slightly ABOVE the highest vertical point on the data curve. This step sets the upper vertical limit beyond which UN-SCAN-IT will not search." & _
                            vbCrLf & vbCrLf & "Setting the Upper Limit Icon too high may allow the software to erroneously follow another data line or the upper axis line. Setting the Upper Limit Icon too low will cause the software to erroneously ignore the data line above that limit."

                ' Has its own picture, xyHelpLLim, separate from the upper limit page's
                ' xyHelpULim.
                Case "mnuHelpXYLowerVerticalLimit"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpLLim
                    LabelHelpGeneral1.Text = "Lower Vertical Limit"
                    LabelHelpGeneral2.Text = "Move the Lower Limit Icon to a vertical location slightly BELOW the lowest vertical point on the data curve. This step sets the lower vertical limit beyond which UN-SCAN-IT will not search." & _
                            vbCrLf & vbCrLf & "Setting the Lower Limit Icon too low may allow the software to erroneously follow another data line or the lower axis line. Setting the Lower Limit Icon too high will cause the software to erroneously ignore the data line below that limit."

                ' The longest body among the icon setup pages: four paragraphs spread over three
                ' continued lines.
                Case "mnuHelpXYFlatSpot"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpFlat
                    LabelHelpGeneral1.Text = "Flat Spot"
                    ' Line continuation with & _ joins the pieces into one string expression, so
                    ' the label receives a single text with embedded line breaks.
                    LabelHelpGeneral2.Text = "Move the Flat Spot Icon to a vertical location slightly ABOVE a relatively flat portion of the data line. This step is used to measure the flat line thickness of the data curve, in order to best estimate the location of the middle of the data line during digitizing. The Flat Spot Icon should be located above the data line that matches the selected Data Line Color." & _
                            vbCrLf & vbCrLf & "Locating the Flat Spot Icon over a steep portion of the data line will cause the measured line thickness to be too large and will result in a vertical shift error in the digitized data." & _
                            vbCrLf & vbCrLf & "If there is no flat portion of the data line available, the Flat Spot icon can be placed above a flat portion of any horizontal line of similar thickness and color as the data line." & vbCrLf & vbCrLf & "To disable or re-enable the line thickness correction, press the Esc key while positioning the Flat Spot Icon."

                ' This Case sits next to Flat Spot, although its item is near the end of the
                ' Handles list. The order of Cases does not have to follow that list, because each
                ' Case string is distinct and only the first match runs.
                Case "mnuHelpXYFlatSpotGrid"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpFlatGrid
                    LabelHelpGeneral1.Text = "Flat Spot Grid"
                    ' A single paragraph, so this body has no vbCrLf.
                    LabelHelpGeneral2.Text = "Move the Flat Grid Icon to a vertical location slightly ABOVE a flat portion of a major grid line. This step is used to measure the line thickness of the grid line, in order to differentiate the grid line from the data line during digitizing."

                ' Lower Left comes before Upper Right here, the reverse of their order in the
                ' Handles list. That order has no effect on which page a click opens.
                Case "mnuHelpXYLowerLeftCorner"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpLLeft
                    LabelHelpGeneral1.Text = "Lower Left Corner"
                    ' The text puts this corner slightly below and to the left of the area, the
                    ' mirror of the next page's above and to the right.
                    LabelHelpGeneral2.Text = "Move the Lower Left Icon to the lower left corner of the area you want to raster scan. The Lower Left Icon should be vertically located slightly BELOW the lowest point to be raster scanned, and horizontally located slightly to the LEFT of the leftmost point to be raster scanned."

                Case "mnuHelpXYUpperRightCorner"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpURight
                    LabelHelpGeneral1.Text = "Upper Right Corner"
                    LabelHelpGeneral2.Text = "Move the Upper Right Icon to the upper right corner of the area you want to raster scan. The Upper Right Icon should be vertically located slightly ABOVE the highest point to be raster scanned, and horizontally located slightly to the RIGHT of the rightmost point to be raster scanned."

                ' The title reads Begin Digitizing, although the item name says BeginTheScan. The
                ' title is what the user sees.
                Case "mnuHelpXYBeginTheScan"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpBegin
                    LabelHelpGeneral1.Text = "Begin Digitizing"
                    ' The text covers both line follow directions. The routine does not read the
                    ' current direction, so both alternatives appear in the text.
                    LabelHelpGeneral2.Text = "Move the Begin Icon to the location where you wish the digitizing process to begin. If the current Line Follow Direction is >>> Left to Right >>>, the Begin Icon should be located at the leftmost point to digitize. If the current Line Follow Direction is <<< Right to Left <<<, the Begin Icon should be located at rightmost point to digitize."

                ' Mirrors the Begin page: rightmost for left to right, leftmost for right to left.
                Case "mnuHelpXYEndTheScan"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpEnd
                    LabelHelpGeneral1.Text = "End Digitizing"
                    LabelHelpGeneral2.Text = "Move the End Icon to the location where you wish the digitizing process to end. If the current Line Follow Direction is >>> Left to Right >>>, the End Icon should be located at the rightmost point to digitize. If the current Line Follow Direction is <<< Right to Left <<<, the End Icon should be located on leftmost point to digitize."

                Case "mnuHelpXYPauseBars"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpPause
                    LabelHelpGeneral1.Text = "Pause Bars"
                    ' The limit of 10 is plain text and is not tied to any value in this routine.
                    LabelHelpGeneral2.Text = "Move the Pause Icon so that it is exactly over the point on the data line where the software should pause during the automatic line following process. A maximum of 10 pause bars can be inserted." & _
                            vbCrLf & vbCrLf & "Automatic digitizing can also be paused (and then resumed) at any time by clicking the Pause button during automatic digitizing."

                ' The body describes the red and blue divider icon only in words. The
                ' xyHelpDivider resource supplies the picture.
                Case "mnuHelpXYLineSideDivider"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpDivider
                    LabelHelpGeneral1.Text = "Line Side Divider"
                    ' According to the text, Upper Surface applies above the icon and Lower
                    ' Surface below it. The routine itself does not read the icon's position.
                    LabelHelpGeneral2.Text = "Position the Line Side Icon (red and blue icon with arrows) where the software should automatically switch Line Follow Sides. The software will follow the Upper Surface of the line when it is above this icon, and the Lower Surface of the line when it is below this icon."


                ' iXYScanModeValue selects one of ten pages, and resource xySetupModeButtonN goes
                ' with mode N. With a value outside 1 to 10 none of the Ifs match, so the picture
                ' and both labels keep the page shown before.
                Case "mnuHelpXYDigitizingData"

                    ' The ten tests are separate Ifs rather than ElseIf, so all ten conditions are
                    ' evaluated whenever this Case runs. A single value can satisfy at most one of
                    ' them.
                    If iXYScanModeValue = 1 Then
                        ' Unlike the Data Line Color page, the picture is set inside each If. That
                        ' is why an unmatched mode also leaves the old picture in place.
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton1
                        ' The suffix after the vertical bar names the mode. The hints Case below
                        ' uses the same suffix for the same number, for example Standard Line for
                        ' mode 1.
                        LabelHelpGeneral1.Text = "Digitizing Data | Standard Line"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically digitize data by following along a generally continous curve. After defining the axis setup parameters, the software will automatically follow along the data curve, and extract (x,y) values along the curve." & _
                                vbCrLf & vbCrLf & "Generally no user interaction is required to digitize points. The automatic digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or digitized data points to be erased. User interaction can be simplified by slowing the automatic digitizing speed (Options Menu)."
                    End If

                    ' The mode 2 text describes pausing into Manual Mode at an intersection, which
                    ' matches the pause bar hint for the same mode in the hints Case.
                    If iXYScanModeValue = 2 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton2
                        LabelHelpGeneral1.Text = "Digitizing Data | Intersecting Line"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically digitize a data line by following along the curve until an intersection with another curve occurs. After defining the axis setup parameters, the software will automatically follow along the initial data curve, until an intersection point is encountered." & _
                                vbCrLf & vbCrLf & "Generally no user interaction is required until the intersection point is encountered, at which point the software will pause and enter Manual Mode. Data can then be added manually (space bar or right mouse button), the crosshair moved across the intersection region, and automatic digitizing resumed."
                    End If

                    ' Per this text, mode 3 follows one surface and then reverses both line follow
                    ' side and direction at the endpoint.
                    If iXYScanModeValue = 3 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton3
                        LabelHelpGeneral1.Text = "Digitizing Data | Cyclic Graph"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically follow along one surface of a cyclic graph, then reverse and follow along the other surface of the cyclic graph. After defining the axis setup parameters, the software will automatically follow along the initial data surface, extracting (x,y) values along the curve, and then reverse line follow side and direction when the endpoint is encountered." & _
                                vbCrLf & vbCrLf & "Generally no user interaction is required to digitize points. The automatic digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or digitized data points to be erased. User interaction can be simplified by slowing the automatic digitizing speed (Options Menu)."
                    End If

                    ' The mode 4 title has a slash inside its suffix, Bar Graph/Mass Spec, but it
                    ' is still one suffix after the vertical bar.
                    If iXYScanModeValue = 4 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton4
                        LabelHelpGeneral1.Text = "Digitizing Data | Bar Graph/Mass Spec"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically digitize values along the surface of a vertical bar graph. After defining the axis setup parameters, the software will automatically follow along the data surface, extract (x,y) values, and allow those values to be converted to user defined quantized bar graph values." & _
                                vbCrLf & vbCrLf & "Generally no user interaction is required to digitize points. The automatic digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or digitized data points to be erased. User interaction can be simplified by slowing the automatic digitizing speed (Options Menu)."
                    End If

                    ' Modes 5 and 6 are the semi-automatic ones in this list. Their second
                    ' paragraph asks the user to hold the right mouse button while moving along
                    ' the line.
                    If iXYScanModeValue = 5 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton5
                        LabelHelpGeneral1.Text = "Digitizing Data | Dashed/Dotted Line"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically digitize data lines that are represented by dashed or dotted lines. Normally these non-continuous curves are difficult to automatically follow, as other nearby curves may interfere. UN-SCAN-IT reduces this problem by limiting the vertical search window." & _
                                vbCrLf & vbCrLf & "This semi-automatic mode requires some user interaction. The right mouse button should be held down while moving the mouse cursor generally along the desired data line. This interaction will limit the vertical search window, and allow UN-SCAN-IT to follow the desired curve. The digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or digitized data points to be erased."
                    End If

                    If iXYScanModeValue = 6 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton6
                        LabelHelpGeneral1.Text = "Digitizing Data | Contour Plot"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically digitize data lines along a reversible continuous surface such as a contour plot." & _
                                vbCrLf & vbCrLf & "This semi-automatic mode requires some user interaction. The right mouse button should be held down while moving the mouse cursor generally along the desired contour line in the indicated direction. Upon finding a gap in the data, the software will automatically reverse line follow direction and line follow side. The digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or allowing digitized data points to be erased."
                    End If

                    ' Modes 7 and 8 describe raster scanning of a rectangular region. Their second
                    ' paragraph is the same literal as the one for modes 1, 3 and 4.
                    If iXYScanModeValue = 7 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton7
                        LabelHelpGeneral1.Text = "Digitizing Data | Shapes/Drawings"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically digitize data by raster scanning an entire defined rectangular region and extracting the (x,y) values for each data pixel within that region. Due to the raster scan characteristics of this mode, large numbers of non-vectorized data points will be extracted." & _
                                vbCrLf & vbCrLf & "Generally no user interaction is required to digitize points. The automatic digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or digitized data points to be erased. User interaction can be simplified by slowing the automatic digitizing speed (Options Menu)."
                    End If

                    ' Mode 8 differs from mode 7 in keeping one center value for each contiguous
                    ' group of data pixels, instead of a value for each pixel.
                    If iXYScanModeValue = 8 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton8
                        LabelHelpGeneral1.Text = "Digitizing Data | Symbols/Scatter Plot"
                        LabelHelpGeneral2.Text = "This mode is designed to automatically extract individual data points by raster scanning an entire defined rectangular region, and only extracting a single (x,y) data value representing the center of each contiguous group of data pixels within that region. Due to the raster scan characteristics of this mode, non-vectorized data points will be extracted." & _
                                vbCrLf & vbCrLf & "Generally no user interaction is required to digitize points. The automatic digitizing process can be paused, thus allowing additional data points to be digitized manually (space bar or right mouse click) or digitized data points to be erased. User interaction can be simplified by slowing the automatic digitizing speed (Options Menu)."
                    End If

                    ' Modes 9 and 10 are the manual tablet modes. Their second paragraphs are
                    ' identical and explain left click versus right click.
                    If iXYScanModeValue = 9 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton9
                        LabelHelpGeneral1.Text = "Digitizing Data | (x,y) Digitizing Tablet"
                        LabelHelpGeneral2.Text = "This mode is designed to allow the user to manually digitize (x,y) data points by simply locating the crosshair (using the keyboard or mouse) at any location on the graph and digitizing that point. This mode is very similar to using an (x,y) digitizing tablet." & _
                                vbCrLf & vbCrLf & "This method requires the user to locate the digitizing crosshair at the desired location on the graph (using the keyboard arrow keys or mouse). To store the digitized point, the user must press the keyboard space bar or use the mouse. Clicking the left mouse button only moves the digitizing crosshair, while clicking the right mouse button moves the digitizing crosshair and stores the digitized point."
                    End If

                    ' Mode 10 reuses most of the mode 9 text. The first paragraph switches the
                    ' (x,y) wording to polar coordinate wording.
                    If iXYScanModeValue = 10 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton10
                        LabelHelpGeneral1.Text = "Digitizing Data | Polar Digitizing Tablet"
                        LabelHelpGeneral2.Text = "This mode is designed to allow the user to manually digitize polar coordinate data points by simply locating the crosshair (using the keyboard or mouse) at any location on the graph and digitizing that point. This mode is very similar to using a digitizing tablet." & _
                                vbCrLf & vbCrLf & "This method requires the user to locate the digitizing crosshair at the desired location on the graph (using the keyboard arrow keys or mouse). To store the digitized point, the user must press the keyboard space bar or use the mouse. Clicking the left mouse button only moves the digitizing crosshair, while clicking the right mouse button moves the digitizing crosshair and stores the digitized point."
                    End If


                ' Uses the same mode numbering, and the same behavior for values outside 1 to 10,
                ' as the Digitizing Data case. The two lists need to be kept in step when a mode
                ' is added.
                Case "mnuHelpXYHelpfulDigitizingHints"


                    ' For modes 1 to 4, the first paragraph ends with the advice on vertical
                    ' limits. Modes 5 to 10 drop that clause.
                    If iXYScanModeValue = 1 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton1
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Standard Line"
                        ' Each hint is one paragraph followed by two vbCrLf, and the last hint has
                        ' none, so no trailing blank line is added.
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment, be consistent in setting up the axis scaling marks, and make sure the upper and lower vertical limits are set properly." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if the graph was properly digitized." & vbCrLf & vbCrLf & _
                                "Adjust the digitizing speed (Options Menu) to allow easier user interaction and pausing." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Use grid line filters when necessary."
                    End If

                    ' Mode 2 replaces the speed hint of mode 1 with a hint about placing pause
                    ' bars at intersections.
                    If iXYScanModeValue = 2 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton2
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Intersecting Line"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment, be consistent in setting up the axis scaling marks, and make sure the upper and lower vertical limits are set properly." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if the graph was properly digitized." & vbCrLf & vbCrLf & _
                                "When using pause bars, carefully position the bar at each intersection point." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Use grid line filters when necessary."
                    End If

                    ' The third hint for mode 3 concerns data at the cycle endpoints and adding
                    ' points in Manual Mode.
                    If iXYScanModeValue = 3 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton3
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Cyclic Graph"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment, be consistent in setting up the axis scaling marks, and make sure the upper and lower vertical limits are set properly." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if the graph was properly digitized." & vbCrLf & vbCrLf & _
                                "Make sure enough data was obtained at the endpoints of the cycle, and use Manual Mode to add points if necessary." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Use grid line filters when necessary."
                    End If

                    ' Mode 4 has four hint paragraphs and no grid line filter hint, one paragraph
                    ' fewer than modes 1 to 3.
                    If iXYScanModeValue = 4 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton4
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Bar Graph/Mass Spec"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment, be consistent in setting up the axis scaling marks, and make sure the upper and lower vertical limits are set properly." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if each bar contains digitized points." & vbCrLf & vbCrLf & _
                                "Carefully select the bar graph conversion parameters when converting the raw data to bar graph data." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points."
                    End If

                    ' From mode 5 on, the opening paragraph leaves out the vertical limits clause
                    ' used for modes 1 to 4.
                    If iXYScanModeValue = 5 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton5
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Dashed/Dotted Line"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment and be consistent in setting up the axis scaling marks." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if the data line was properly digitized." & vbCrLf & vbCrLf & _
                                "Carefully select the vertical search window size to insure proper digitizing of the curve of interest." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Use grid line filters when necessary."
                    End If

                    ' Mode 6 has no paragraph about checking the drawn points. Instead it warns
                    ' that line side and direction change at each data gap.
                    If iXYScanModeValue = 6 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton6
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Contour Plot"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment and be consistent in setting up the axis scaling marks." & _
                                vbCrLf & vbCrLf & _
                                "Carefully monitor the current data line side and direction, as these values will change throughout the scan whenever a data gap is encountered." & vbCrLf & vbCrLf & _
                                "Carefully select the vertical search window size to insure proper digitizing of the line of interest." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Use grid line filters when necessary."
                    End If

                    ' Modes 7 and 8 have identical hint bodies. Only the picture and the title
                    ' suffix differ.
                    If iXYScanModeValue = 7 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton7
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Shapes/Drawings"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment and be consistent in setting up the axis scaling marks." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if each data point was properly digitized." & vbCrLf & vbCrLf & _
                                "Carefully select the upper right and lower left limits to insure the proper data is digitized." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Be aware that the raster scanned data is not vectorized."
                    End If

                    If iXYScanModeValue = 8 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton8
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Symbols/Scatter Plot"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment and be consistent in setting up the axis scaling marks." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized points after digitizing to see if each data point was properly digitized." & vbCrLf & vbCrLf & _
                                "Carefully select the upper right and lower left limits to insure the proper data is digitized." & vbCrLf & vbCrLf & _
                                "Use the pause feature to digitize difficult regions manually or erase erroneous data points." & vbCrLf & vbCrLf & _
                                "Be aware that the raster scanned data is not vectorized."
                    End If

                    ' Modes 9 and 10 share their first three hint paragraphs and differ in the
                    ' last one: automatic x increments for 9, degrees or radians for 10.
                    If iXYScanModeValue = 9 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton9
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | (x,y) Digitizing Tablet"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment and be consistent in setting up the axis scaling marks." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized point after digitizing to see if the data point was properly digitized." & vbCrLf & vbCrLf & _
                                "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment when digitizing points manually." & vbCrLf & vbCrLf & _
                                "Use automatic x increments to assist in digitizing continous curves manually."
                    End If

                    If iXYScanModeValue = 10 Then
                        PictureBoxHelpGeneral.Image = My.Resources.xySetupModeButton10
                        LabelHelpGeneral1.Text = "Helpful Digitizing Hints | Polar Digitizing Tablet"
                        LabelHelpGeneral2.Text = "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment and be consistent in setting up the axis scaling marks." & _
                                vbCrLf & vbCrLf & _
                                "Look at the location of the drawn digitized point after digitizing to see if the data point was properly digitized." & vbCrLf & vbCrLf & _
                                "Use the crosshair magnification in the upper right corner of the digitizing screen for precise crosshair alignment when digitizing points manually." & vbCrLf & vbCrLf & _
                                "Make sure that the proper option for degrees or radians was selecting during setup."
                    End If

                ' A fixed page. The accuracy figures in the text are not computed from the loaded
                ' image.
                Case "mnuHelpXYAccuracyOfDigitizedData"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpAccuracy
                    LabelHelpGeneral1.Text = "Accuracy of Digitized Data"
                    ' The text's figures work out as follows: one scanner unit at 300 dpi is 1/300
                    ' inch, about 0.0033 inch, and two units are 2/300 inch, about 0.0067 inch.
                    LabelHelpGeneral2.Text = "The accuracy of the digitized data can vary significantly depending upon numerous factors. Inaccuracies in the data can be related to (but are not limited to) the quality of scanning; the drawing quality of the original graph; the accuracy in axis setup; variable pen thicknesses; overlapping symbols or stray marks; and user errors." & _
                            vbCrLf & vbCrLf & "Assuming a good image and proper setup, the accuracy of the digitized data will generally be within 1 to 2 scanner units of the true value (i.e. 1/300th inch to 2/300th inch for 300 dpi images). In areas where very sharp peaks are present, the data accuracy reduces to approximately half of an ideal line thickness, due to changes in the line width on sharp peaks."


                ' Uses xySetupHelpLineSide, a different resource from the xyHelpLineSide picture
                ' on the Line Follow Side page, despite the similar names.
                Case "mnuHelpXYPointAssignmentMethod"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpLineSide
                    LabelHelpGeneral1.Text = "Point Assignment Method"
                    ' The runs of vbCrLf only add vertical space between paragraphs. Changing
                    ' their count moves the later paragraphs up or down in the label.
                    LabelHelpGeneral2.Text = "Upper Surface of Line: This method follows the top surface of the data line, and then subtracts half the general flat-line thickness to estimate the middle of the data line... best for upward peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Lower Surface of Line: This method follows the bottom surface of the data line, and then adds half the general flat-line thickness to estimate the middle of the data line... best for downward peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Variable Surface of Line: This method follows the top surface when the data line is above a threshold, and the bottom surface when the data line is below a threshold... best for up and down peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Both Surfaces (Mid-Line): This method follows both the top and bottom surfaces, and digitizes the average value... due to overlapping line thickness, this may greatly reduce peak heights."

                ' Three paragraphs separated by five and then four vbCrLf, the same counts as the
                ' first two gaps on the Point Assignment Method page.
                Case "mnuHelpXYManualPointAssignment"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpManual
                    LabelHelpGeneral1.Text = "Manual Point Assignment"
                    LabelHelpGeneral2.Text = "Crosshair Position (Single Point Click): This method digitizes one single (x,y) point at the current crosshair position each time the space bar (or right mouse button) is pressed." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Crosshair Position (Multi-Point Drag): This method digitizes multiple (x,y) points as the right mouse button is pressed and the mouse cursor is dragged." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Center of Gravity (Symbol): Pressing the space bar (or right mouse button) digitizes one single (x,y) point which represents the average data pixel location within a raster scan box. The Search Window setting determines the size of the raster search window box to be used for extracting the Center of Gravity data value."

                ' The gaps here are six and then five vbCrLf, so this page spaces its paragraphs
                ' further apart than the two pages above.
                Case "mnuHelpXYBarGraphType"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpBar
                    LabelHelpGeneral1.Text = "Bar Graph Type"
                    LabelHelpGeneral2.Text = "Upward Bars: This method follows the top surface of the bars in a vertical bar graph." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Downward Bars: This method follows the bottom surface of the bars in a vertical bar graph." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Up and Down Bars: This method follows the top surface of the bars when the bar value is above a user defined threshold, and the bottom surface when the bar value is below the user defined threshold."

                ' Its two paragraphs use the same words as the first two on the Point Assignment
                ' Method page. They are separate literals, so editing one page does not change the
                ' other.
                Case "mnuHelpXYLineFollowSide"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpLineSide
                    LabelHelpGeneral1.Text = "Line Follow Side"
                    LabelHelpGeneral2.Text = "Upper Surface of Line: This method follows the top surface of the data line, and then subtracts half the general flat-line thickness to estimate the middle of the data line... best for upward peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Lower Surface of Line: This method follows the bottom surface of the data line, and then adds half the general flat-line thickness to estimate the middle of the data line... best for downward peaks."

                ' The text states a rule for the Begin and End icons: for left to right the end
                ' point must lie to the right of the begin point, and for right to left it must
                ' lie to the left.
                Case "mnuHelpXYLineFollowDirection"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpLineDir
                    LabelHelpGeneral1.Text = "Line Follow Direction"
                    LabelHelpGeneral2.Text = ">>> Left to Right >>>: This method digitizes the data points from left to right across the image. The user defined ending point must be to the right of the user defined beginning point." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "<<< Right to Left <<<: This method digitizes the data points from right to left across the image. The user defined ending point must be to the left of the user defined beginning point."

                ' On and Off are two paragraphs with a gap of five vbCrLf, the same spacing as the
                ' first gap on the option pages above.
                Case "mnuHelpXYAutomaticXIncrements"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpManualAutoX
                    LabelHelpGeneral1.Text = "Automatic X Increments"
                    LabelHelpGeneral2.Text = "On: This method increments the manual digitizing crosshair one resolution unit in the current direction after each point is manually digitized." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Off: This method causes the manual digitizing crosshair to remain at the current location after each point is manually digitized."

                ' The text points the reader to the Option Help menu. This routine neither opens
                ' that page nor switches panels for it.
                Case "mnuHelpXYChangeLineSideAndDirection"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpChangeBoth
                    LabelHelpGeneral1.Text = "Change Line Side and Direction"
                    LabelHelpGeneral2.Text = "Use this option to reverse both the line follow side and line follow direction simultaneously." & vbCrLf & vbCrLf & "Details regarding the line side and line direction options can be found in the Option Help menu."

                ' A single sentence of fixed text. The page does not report how many pause bars
                ' currently exist.
                Case "mnuHelpXYClearPauseBars"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpClearPause
                    LabelHelpGeneral1.Text = "Clear Pause Bars"
                    LabelHelpGeneral2.Text = "Use this option to clear all of the current pause bars used for digitizing intersecting curves."

                ' The page names the Graphing Screen but does not open it; the text is guidance
                ' only.
                Case "mnuHelpXYAdjustXDataSpacing"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpAdjust
                    LabelHelpGeneral1.Text = "Adjust X Data Spacing"
                    LabelHelpGeneral2.Text = "The digitizing process converts scanner pixel units into user defined scaled units. The resulting X data spacing may appear arbitrary as a result of this conversion. However, the X data spacing can be adjusted by fitting the digitized data points using a cubic spline or linear fit." & vbCrLf & vbCrLf & "To Adjust X Data Spacing go to the Graphing Screen."

                ' Eleven vbCrLf separate the Fast and Slow paragraphs. The first ends the Fast
                ' line, which leaves ten empty lines before the Slow text.
                Case "mnuHelpXYSetDigitizingSpeed"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpSpeed
                    LabelHelpGeneral1.Text = "Set Digitizing Speed"
                    LabelHelpGeneral2.Text = "Fast: The faster digitizing speeds provide identical results to the slower speeds, but may present difficulty in allowing user interaction (pausing, backing up, erasing data points, manual digitizing, etc.) due to the rapid speed." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & "Slow: The slower digitizing speeds provide identical results to the faster speeds, and allow easier user interaction (pausing, backing up, erasing data points, manual digitizing, etc.) due to the slower speed."

                ' Two paragraphs, Maintain Aspect Ratio and Stretch to Fit, with one blank line
                ' between them, unlike the wider gaps on the option pages above.
                Case "mnuHelpXYSetMainImageView"
                    PictureBoxHelpGeneral.Image = My.Resources.xySetupHelpView
                    LabelHelpGeneral1.Text = "Set Main Image View"
                    LabelHelpGeneral2.Text = "Maintain Aspect Ratio: This method maintains the original image aspect ratio in the main image viewing area. Although the image may not fill the entire viewing area, the image can be zoomed to increase the size of the image within the viewing area. Note: Automatic Digitizing may be slower while image is zoomed." & vbCrLf & vbCrLf & "Stretch to Fit: This method stretches the image to fill the entire main viewing window, making full use of the entire image viewing area. Although this method may cause some images to appear distorted, the actual digitized data values will not be affected by the stretching."

                ' The page is the same whatever resolution is in use, since only literal text is
                ' set.
                Case "mnuHelpXYSetDigitizingResolution"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpResolution
                    LabelHelpGeneral1.Text = "Set Digitizing Resolution"
                    ' The range 1 to 10 is plain text. Nothing in this routine reads the current
                    ' resolution.
                    LabelHelpGeneral2.Text = "Use this option change the current digitizing resolution used by the software." & vbCrLf & vbCrLf & "The default resolution is 1 scanner unit. The resolution can be set anywhere from 1 to 10 scanner units. The resolution will directly affect the number of data points digitized (e.g. a 10 inch long curve scanned at 300 dpi will produce 3000 data points when digitized at a resolution of 1 scanner unit)." & vbCrLf & vbCrLf & "Generally the most useful method for adjusting resolution is to digitize the image using the highest resolution setting of 1, then Adjust X Data Spacing by fitting the digitized data points using a cubic spline or linear fit in the Graphing Screen."

                ' The title names both the eraser and the data shifter, while the item name
                ' mentions only the eraser.
                Case "mnuHelpXYSetDataEraserSize"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpEraser
                    LabelHelpGeneral1.Text = "Set Data Eraser and Data Shifter Size"
                    LabelHelpGeneral2.Text = "Use this option to change the size of the digitized data eraser and the vertical data shifter." & vbCrLf & vbCrLf & "The eraser can be useful for deleting stray points that were erroneously digitized during the automatic digitizing process." & vbCrLf & vbCrLf & "The vertical data shifter can be useful for adjusting the vertical position of selected digitized data points."

                ' The window described here is the one that the dashed/dotted line and contour
                ' plot texts for modes 5 and 6 rely on.
                Case "mnuHelpXYSetVerticalSearchWindowSize"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpVertWindow
                    LabelHelpGeneral1.Text = "Set Vertical Search Window Size"
                    LabelHelpGeneral2.Text = "Use this option to change the size of the vertical search window used by the software for following dashed/dotted graphs or contour plots." & vbCrLf & vbCrLf & "This setting determines the vertical limits beyond which the software will not search for data. Properly setting this limit will allow the software to remain on the curve of interest without jumping to another curve or skipping data."

                ' Relates to the Center of Gravity (Symbol) method described on the Manual Point
                ' Assignment page. That page's text also says the search window setting sets the
                ' box size.
                Case "mnuHelpXYSetSymbolSearchWindowSize"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpSymbolWindow
                    LabelHelpGeneral1.Text = "Set Symbol Search Window Size"
                    LabelHelpGeneral2.Text = "Use this option to change the size of the symbol search window used by the software in manual mode (symbols)." & vbCrLf & vbCrLf & "This setting determines the square size of the raster region in which the software will average the data pixels to determine a single data value."


                ' Unlike the Data Line Color page, this one sets a fixed picture and text and does
                ' not read iXYColorType.
                Case "mnuHelpXYSetDataLineColor"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpLineColor
                    LabelHelpGeneral1.Text = "Set Data Line Color"
                    LabelHelpGeneral2.Text = "Use this option to change/set the current pixel color that the software accepts as data." & vbCrLf & vbCrLf & "This option is useful for selecting a particular colored data line to digitize among multiple colored data lines."

                ' The text lists three adjustable display items: crosshair color, digitized point
                ' color and digitized point size.
                Case "mnuHelpXYSetScreenColors"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpColors
                    LabelHelpGeneral1.Text = "Set Screen Colors"
                    LabelHelpGeneral2.Text = "Use this option to change the current screen colors." & vbCrLf & vbCrLf & "The crosshair color, digitized point color, and digitized point size can be adjusted. Setting these display options can be useful in making the digitizing crosshair and data points more visible on the digitizing screen."

                Case "mnuHelpXYRelocateSetupIcons"
                    ' Shares the xyHelpDragging picture with the Dragging Icons page, so replacing
                    ' that resource changes both pages.
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpDragging
                    ' The title differs from the Dragging Icons page, even though the picture is
                    ' the same.
                    LabelHelpGeneral1.Text = "Relocate Setup Icons"
                    LabelHelpGeneral2.Text = "Use this option to drag any of the Setup Icons new locations." & vbCrLf & vbCrLf & "This feature can be useful for redefining the data line color, setting new axis values, etc."

                ' The body refers to the Save and Load Axis Setup Parameters pages further down,
                ' which have their own Cases.
                Case "mnuHelpXYSlideAllAxisSetupIcons"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpSlide
                    LabelHelpGeneral1.Text = "Slide All Axis Setup Icons"
                    LabelHelpGeneral2.Text = "Use this option to move all the current setup icons and their corresponding location settings in the desired direction." & vbCrLf & vbCrLf & "This feature can be especially useful when used in conjunction with the Save/Load Axis Setup Parameters option. By using these options, multiple graphs with similar axis parameters can be easily digitized by simply saving and loading the axis setup parameters, and then sliding the axis setup icons to account for shifts that may have occurred during the scanning process."

                ' Describes the information display only. No current settings or image details are
                ' read or shown on this page.
                Case "mnuHelpXYCurrentSettingsAndImageInfo"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpInfo
                    LabelHelpGeneral1.Text = "Current Settings and Image Info"
                    LabelHelpGeneral2.Text = "Use this option to display the current digitizing and setup options that have been selected, and information regarding the current image."

                ' Fixed text about the clipboard. This page does not copy anything itself.
                Case "mnuHelpXYCopyScreenImage"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpScreen
                    LabelHelpGeneral1.Text = "Copy Screen Image to Clipboard"
                    LabelHelpGeneral2.Text = "Use this option to Copy the current digitizing Screen Image to the Clipboard. The screen image can then be Pasted into another program (word processor, graphics, etc.)"

                ' The text mentions both a data file and the clipboard as destinations. The page
                ' only describes them.
                Case "mnuHelpXYSaveCurrentxyData"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpSave
                    LabelHelpGeneral1.Text = "Save Current (x,y) Data"
                    LabelHelpGeneral2.Text = "Use this option to save the current digitized (x,y) data to a standard data file (or the clipboard)." & vbCrLf & vbCrLf & "The saved data file can then be read into other programs, such as spreadsheet, data analysis, or graphics software."

                ' The text mentions clearing data from memory. Opening this page clears nothing.
                Case "mnuHelpXYClearCurrentxyData"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpClear
                    LabelHelpGeneral1.Text = "Clear Current (x,y) Data"
                    LabelHelpGeneral2.Text = "Use this option to clear the current digitized (x,y) data from memory." & vbCrLf & vbCrLf & "This option is useful for clearing data that has already been saved, and then digitizing additional data on the same image. Clearing data can also be useful for deleting erroneous data before returning to the digitizing process."

                ' The Save and Load pages mirror each other and use xyHelpSaveAxis and
                ' xyHelpLoadAxis as their pictures.
                Case "mnuHelpXYSaveAxisSetupParameters"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpSaveAxis
                    LabelHelpGeneral1.Text = "Save Axis Setup Parameters"
                    LabelHelpGeneral2.Text = "Use this option to save the current axis setup parameters (Xmin, Xmax, etc.)." & vbCrLf & vbCrLf & "This option can be very useful for saving and retrieving the axis settings in order to digitize the current image or another similar image at a later time, without having to re-define all of the axis and digitizing settings."

                ' The body closely follows the Save page's wording but is a separate literal, so
                ' edits to one are not carried to the other.
                Case "mnuHelpXYLoadAxisSetupParameters"
                    PictureBoxHelpGeneral.Image = My.Resources.xyHelpLoadAxis
                    LabelHelpGeneral1.Text = "Load Axis Setup Parameters"
                    LabelHelpGeneral2.Text = "Use this option to load previously saved axis setup parameters (Xmin, Xmax, etc.)." & vbCrLf & vbCrLf & "This option can be very useful for retrieving previously saved axis settings in order to re-digitize a previous image or digitize another similar image, without having to re-define all of the axis and digitizing settings."

                ' Reached only for a sender whose Name has no Case above. Every item in the
                ' Handles list has a matching Case, so this runs only after a rename, or after a
                ' new item is added to Handles without a Case.
                Case Else
                    ' Closing happens after the panel switch and the button reset above the Select
                    ' have already run. Control then continues through End Select to Exit Sub, so
                    ' the error handler is not entered.
                    Me.Close()

            End Select

            ' Keeps the normal path from falling through into the error handler at label 2.
            Exit Sub
2:
            ' cLocation is set before GeneralErrorHandler is called, so it already holds this
            ' routine's name at the time of the call.
            cLocation = "formXYHelp: ShowXYHelpGeneral"
            ' There is no Resume after the handler, so the routine ends when it returns and the
            ' page may be left partly updated.
            GeneralErrorHandler()

    End Sub


End Class
