' Fills the help panel of formXYHelp with the picture, heading and explanatory text for one
' digitizing-option topic, chosen by the string held in cHelpPage. ShowXYHelpOptions first resets
' the form controls it shares across topics. It then matches the topic key and writes
' PictureBoxHelpOptions, LabelHelpOptions1 and LabelHelpOptions2, and finally shows
' PanelHelpOptions. A caller must set cHelpPage before this routine runs, because the key is read
' only once at the start. Runtime errors go to a single PROC_ERR block, which sets cLocation and
' calls GeneralErrorHandler.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.PowerPacks
Partial Public Class formXYHelp
    Inherits System.Windows.Forms.Form

#Region "Setup Help Options Code"

    ''' <summary>
    ''' Builds one help page per call. Every matched topic makes the same three assignments: an
    ''' image from My.Resources, a short heading in LabelHelpOptions1 and a long body in
    ''' LabelHelpOptions2. Adding a topic therefore means adding one more Case with those three
    ''' lines and an image resource of its own.
    ''' </summary>
    Private Sub ShowXYHelpOptions()
        ' Any runtime error in the body, such as a failing control or resource assignment, jumps
        ' to PROC_ERR instead of propagating to the caller.
        On Error GoTo PROC_ERR
        Dim cHelpOptions As String

        ' Pointing both CancelButton and AcceptButton at the same button means Esc and Enter each
        ' act as a click on ButtonHelpOptions, so the keyboard dismisses the page the same way the
        ' mouse does.
        Me.CancelButton = Me.ButtonHelpOptions
        Me.AcceptButton = Me.ButtonHelpOptions
        ' The button is hidden at the start of every call and only the Scale case turns it back
        ' on, so a repeated call for another topic does not leave it visible from an earlier Scale
        ' page.
        Me.ButtonHelpOptionsTimeDate.Visible = False

        ' The caption is the same for every topic; only the panel contents differ between cases.
        Me.Text = "Graph Digitizing Options - Help"

        ' cHelpPage is copied once into a local, so the rest of the routine works from this
        ' snapshot of the topic key.
        cHelpOptions = cHelpPage

        ' Each Case label is a literal topic key, and the key must match one of them as written or
        ' control falls to Case Else. For example, a cHelpPage of HelpOptionsSpeed selects the
        ' speed image, the heading Speed and the Fast/Slow/Turbo text.
        Select Case cHelpOptions
            Case "HelpOptionsXYMainImageView"
                ' Each image comes from a strongly typed My.Resources property, so renaming or
                ' removing a resource shows up at compile time rather than when the page is
                ' displayed.
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpView
                Me.LabelHelpOptions1.Text = "Main Image View"
                ' In these body strings the gap between paragraphs comes only from repeated
                ' vbCrLf, and the count varies by paragraph (two here). Rewording a paragraph so
                ' that it wraps to more or fewer lines shifts where every later paragraph starts
                ' in the label.
                Me.LabelHelpOptions2.Text = "Maintain Aspect Ratio: This method maintains the original image aspect ratio in the main image viewing area. Although the image may not fill the entire viewing area, the image can be zoomed to increase the size of the image within the viewing area. Note: Automatic Digitizing may be slower while image is zoomed." & vbCrLf & vbCrLf & _
                                               "Stretch to Fit: This method stretches the image to fill the entire main viewing window, making full use of the entire image viewing area. Although this method may cause some images to appear distorted, the actual digitized data values will not be affected by the stretching."

            Case "HelpOptionsColorType"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpColor
                Me.LabelHelpOptions1.Text = "Color Type"
                ' cProductName is concatenated into the closing note at run time, so the label
                ' shows whatever that value holds when this routine runs.
                Me.LabelHelpOptions2.Text = "Black and White (Line Art): This type of image contains only black and white (no grayscale) pixels. This type of image requires the least amount of memory, and is often the easiest to digitize." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Grayscale: This type of image contains only grayscale pixels. The grayscale intensity range can be selected to limit the range of pixel intensities accepted as data, and ignore pixels outside that range." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Color: This type of image contains colored pixels. This type of image allows only pixels of a defined color to be digitized, and thus can differentiate between data lines (or points) based on color." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Digitize All Except Background: This color type digitizes all pixels, except for pixels of a defined background value. This can be useful in ignoring background and digitizing all other pixel values." & vbCrLf & vbCrLf & _
                                            "Note: The Color Depth of the original image can be modified by selecting Modify Image from the Main " & cProductName & " File Menu."

            Case "HelpOptionsScale"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpScale
                ' This is the only case that re-enables ButtonHelpOptionsTimeDate after the reset
                ' above; every other matched topic leaves it hidden.
                Me.ButtonHelpOptionsTimeDate.Visible = True
                Me.LabelHelpOptions1.Text = "Scale"
                ' The Scale body lists four scale types followed by the continuity note. The
                ' spacing between entries is set by the vbCrLf counts: six after Linear and five
                ' after each semi-log entry.
                Me.LabelHelpOptions2.Text = "Linear: This standard type of graph contains linear scaling in both the X and Y directions." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Semi-Log (X-Linear): This type of graph contains linear scaling in the X direction, and logarithmic scaling in the Y direction." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Semi-Log (Y-Linear): This type of graph contains logarithmic scaling in the X direction, and linear scaling in the Y direction." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Log-Log: This type of graph contains logarithmic scaling in both the X and Y directions." & vbCrLf & vbCrLf & _
                                            "Note: The Scale must be continuous (i.e. cannot have breaks or change scales) between the beginning point and ending point of the region to be digitized. If the scale is not continuous, then you must digitize the graph in sections that are continuous by setting and then moving the setup icons appropriate for that continuous region."

            Case "HelpOptionsScaleTimeDate"
                ' Time/date scaling has its own key and page, separate from HelpOptionsScale, and
                ' this page leaves the time/date button hidden.
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpScaleTimeDate
                Me.LabelHelpOptions1.Text = "Time/Date Scales"
                ' The decimal conversion described in this text is hours plus minutes over 60, so
                ' 2:30pm becomes 14 + 30/60 = 14.5. The routine itself only displays this text and
                ' converts nothing.
                Me.LabelHelpOptions2.Text = "If you have a graph with a Time/Date Scale..." & vbCrLf & vbCrLf & _
                                            "Time and Date scales are not standard scaling formats, in that they do not adhere to the standard base 10 (decimal) formats. For example, time scales are 60 seconds in a minute, 60 minutes in an hour, and 24 hours in a day. Date scales can consist of months with 28 days, 29 days, 30 days, or 31 days. For these reasons it is necessary to convert these units into a more standard base 10 (decimal) system in order to digitize these types of time/date scales." & vbCrLf & vbCrLf & vbCrLf & _
                                            "For relatively simple time/date scales, you can simply convert the units to their decimal equivalent and use these values for the Setup Icons Xmin, Xmax, etc.(Example: 10:00am to 2:30pm should be entered as Hour 10.0 to Hour 14.5). Then convert the digitized data values back to time/date values if desired." & vbCrLf & vbCrLf & _
                                            "For more complex time/date scales, you can use the Time/Date Format to Number Format conversion feature in Excel to convert the input values that will be used with the Setup Icons (Xmin, Xmax, etc.) to standard decimal based numbers. After digitizing the graph, you can export the decimal based digitized data points back to Excel, and convert the Number Format data back to the Time/Date Format if desired." & _
                                            vbCrLf & vbCrLf & "See Excel example shown here."

            Case "HelpOptionsLineSide"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpLineSide
                ' The heading string contains a literal vertical bar, which is shown exactly as
                ' typed.
                Me.LabelHelpOptions1.Text = "Line Side | Point Assignment"
                Me.LabelHelpOptions2.Text = "Upper Surface of Line: This method follows the top surface of the data line, and then subtracts half the general flat-line thickness to estimate the middle of the data line... best for upward peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Lower Surface of Line: This method follows the bottom surface of the data line, and then adds half the general flat-line thickness to estimate the middle of the data line... best for downward peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Variable Surface of Line: This method follows the top surface when the data line is above a threshold, and the bottom surface when the data line is below a threshold... best for up and down peaks." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Both Surfaces (Mid-Line): This method follows both the top and bottom surfaces, and digitizes the average value... due to overlapping line thickness, this may greatly reduce peak heights."

            Case "HelpOptionsLineDirection"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpLineDir
                Me.LabelHelpOptions1.Text = "Line Follow Direction"
                ' Both direction paragraphs state a required relation between the beginning and
                ' ending points; this routine only displays that rule and checks nothing.
                Me.LabelHelpOptions2.Text = ">>> Left to Right >>>: This method digitizes the data points from left to right across the image. The user defined ending point must be to the right of the user defined beginning point." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "<<< Right to Left <<<: This method digitizes the data points from right to left across the image. The user defined ending point must be to the left of the user defined beginning point."

            Case "HelpOptionsGridLine"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpGrid
                Me.LabelHelpOptions1.Text = "Grid Line Filter"
                Me.LabelHelpOptions2.Text = "None: This method provides no grid line filtering." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                             "Line Intensity (Grayscale): " & " This method provides grid line filtering based on the grayscale intensities of the data line being greater than the intensities of surrounding grid lines (requires grayscale image)." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                             "Line Thickness: " & " This method provides grid line filtering based on the line thickness of the data line being greater than the line thickness of surrounding grid lines." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                             "Horiz/Vert Filter: " & " This method provides grid line filtering by ignoring horizontal and vertical lines within an adjustable search range."

            Case "HelpOptionsLineAlgorithm"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpLineAlg
                Me.LabelHelpOptions1.Text = "Line Follow Algorithm"
                Me.LabelHelpOptions2.Text = "Sloped: This method estimates the location of the next point along the data curve based upon the slope of the previous points, resulting in faster line digitizing." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Non-Sloped: This method simply moves horizontally to estimate the location of the next point along the data curve, resulting in slower and more controlled line digitizing."


            Case "HelpOptionsSpeed"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpSpeed
                Me.LabelHelpOptions1.Text = "Speed"
                ' The Fast paragraph ends with four vbCrLf, and the next line adds eleven more,
                ' fifteen in all. That pushes the Slow paragraph much further down the label than
                ' the gaps on other pages, while Slow and Turbo are separated by only two.
                Me.LabelHelpOptions2.Text = "Fast: The faster digitizing speeds provide identical results to the slower speeds, but may present difficulty in allowing user interaction (pausing, backing up, erasing data points, manual digitizing, etc.) due to the rapid speed." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Slow: The slower digitizing speeds provide identical results to the faster speeds, and allow easier user interaction (pausing, backing up, erasing data points, manual digitizing, etc.) due to the slower speed." & vbCrLf & vbCrLf & _
                                            "Turbo: This mode does not display the crosshair movement, digitized data points, or the data spreadsheet as the points are being digitized. This mode should only be used when maximum digitizing speed is required and no user interaction will occur."

            Case "HelpOptionsMultiLine"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpMultiLine
                Me.LabelHelpOptions1.Text = "Multi-line Method"
                ' The software name in these multi-line strings is typed literally rather than
                ' taken from cProductName, so it does not follow that value the way the Color Type
                ' note does.
                Me.LabelHelpOptions2.Text = "Manual Pause Bars: This method allows the user to place Pause Bar icons at the line intersection points. The UN-SCAN-IT software will pause when it encounters these icons." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Overlap Search With Auto Pause: This method causes the UN-SCAN-IT software to pause automatically when an overlapping line is encountered." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Overlap Search With Auto Continue: This method causes the UN-SCAN-IT software to estimate a probable continuance point, and skip to that point, when an overlapping line is encountered."

            Case "HelpOptionsCyclicFollow"
                ' This page and the contour-follow page below each describe four start modes built
                ' from the same side and direction pairs, but as separate literals with their own
                ' images, so an edit to one page does not carry over to the other.
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpCyclicFol
                Me.LabelHelpOptions1.Text = "Cyclic Line Follow Mode"
                Me.LabelHelpOptions2.Text = "Follow Upper Surface >>> Left to Right >>> then Reverse: This mode starts at the leftmost point's upper surface, reverses at the rightmost point, and finishes back at the leftmost point." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Follow Upper Surface <<< Right to Left <<< then Reverse: This mode starts at the rightmost point's upper surface, reverses at the leftmost point, and finishes back at the rightmost point." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Follow Lower Surface >>> Left to Right >>> then Reverse: This mode starts at the leftmost point's lower surface, reverses at the rightmost point, and finishes back at the leftmost point." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Follow Lower Surface <<< Right to Left <<< then Reverse: This mode starts at the rightmost point lower surface, reverses at the leftmost point, and finishes back at the rightmost point."

            Case "HelpOptionsCyclicReversal"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpCyclicRev
                Me.LabelHelpOptions1.Text = "Cyclic Reversal Method"
                Me.LabelHelpOptions2.Text = "Auto Reversal at Turn Around Point: This method automatically reverses the Line Follow Side and Direction when the turn around point is encountered, and then continues automatically." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Pause at Turn Around Point: This method automatically reverses the Line Follow Side and Direction when the turn around point is encountered, and then pauses."

            Case "HelpOptionsBarType"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpBar
                Me.LabelHelpOptions1.Text = "Bar Graph Type"
                Me.LabelHelpOptions2.Text = "Upward Bars: This method follows the top surface of the bars in a vertical bar graph." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Downward Bars: This method follows the bottom surface of the bars in a vertical bar graph." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Up and Down Bars: This method follows the top surface of the bars when the bar value is above a user defined threshold, and the bottom surface when the bar value is below the user defined threshold."

            Case "HelpOptionsDashedMethod"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpDashed
                Me.LabelHelpOptions1.Text = "Dashed/Dotted Line Follow Method"
                ' This Semi-Automatic paragraph has the same text as the one in the Contour Method
                ' case. The two copies are independent literals, so a wording change has to be
                ' made in both places.
                Me.LabelHelpOptions2.Text = "Semi-Automatic - Interactive Vertical Limits: This method requires the user to guide the digitizing cursor and associated vertical limits along the data line as the data points are being automatically digitized. The Vertical Search Window setting determines the vertical limits of the search window in which data can be digitized." & vbCrLf & vbCrLf & vbCrLf & _
                                            "Automatic - Auto Estimating Vertical Limits: This method causes the software to automatically move the digitizing cursor and associated vertical limits as the data points are being automatically digitized. The Vertical Search Window setting determines the vertical limits of the search window in which data can be digitized."

            Case "HelpOptionsContourFollow"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpContourFol
                Me.LabelHelpOptions1.Text = "Contour Line Follow Start"
                Me.LabelHelpOptions2.Text = "Upper Surface >>> Left to Right >>> then Reverse: " & " This method starts the Line Follow Side as Upper and the Line Follow Direction as >>> Left to Right >>>. Settings reverse when a data gap is encountered." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Upper Surface <<< Right to Left <<< then Reverse: " & " This method starts the Line Follow Side as Upper and the Line Follow Direction as <<< Right to Left <<<. Settings reverse when a data gap is encountered." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Lower Surface >>> Left to Right >>> then Reverse: " & " This method starts the Line Follow Side as Lower and the Line Follow Direction as >>> Left to Right >>>. Settings reverse when a data gap is encountered." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Lower Surface <<< Right to Left <<< then Reverse: " & " This method starts the Line Follow Side as Lower and the Line Follow Direction as <<< Right to Left <<<. Settings reverse when a data gap is encountered."

            Case "HelpOptionsContourMethod"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpContourRev
                Me.LabelHelpOptions1.Text = "Contour Line Follow Method"
                Me.LabelHelpOptions2.Text = "Semi-Automatic - Interactive Vertical Limits: This method requires the user to guide the digitizing cursor and associated vertical limits along the data line as the data points are being automatically digitized. The Vertical Search Window setting determines the vertical limits of the search window in which data can be digitized." & vbCrLf & vbCrLf & vbCrLf & _
                                            "Auto Estimating Vertical Limits with Auto Pause: This method automatically moves the cursor and vertical limits while automatically digitizing. Encountering a data gap pauses the software. The Vertical Search Window setting determines the vertical limits of the search window in which data can be digitized."

            Case "HelpOptionsRasterDirection"
                ' The raster-direction text describes column-by-column scanning from each of the
                ' four corners; like every case here, it only sets the display image and text.
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpRaster
                Me.LabelHelpOptions1.Text = "Raster Scan Direction"
                Me.LabelHelpOptions2.Text = "Lower Left Corner to Upper Right Corner: This method begins digitizing at the lower left corner of the raster scan region, and digitizes points as the crosshair moves upward and then to the right though each column of pixels in the digitizing region." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Upper Left Corner to Lower Right Corner: This method begins digitizing at the upper left corner of the scan region, and digitizes points as the crosshair moves downward and then to the right though each column of pixels in the digitizing region.." & vbCrLf & vbCrLf & vbCrLf & _
                                            "Lower Right Corner to Upper Left Corner: This method begins digitizing at the lower right corner of the scan region, and digitizes points as the crosshair moves upward and then to the left though each column of pixels in the digitizing region." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Upper Right Corner to Lower Left Corner: This method begins digitizing at the upper right corner of the scan region, and digitizes points as the crosshair moves downward and then to the left though each column of pixels in the digitizing region."

            Case "HelpOptionsManualMethod"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpManual
                Me.LabelHelpOptions1.Text = "Manual Point Assignment Method"
                Me.LabelHelpOptions2.Text = "Crosshair Position (Single Point Click): This method digitizes one single (x,y) point at the current crosshair position each time the space bar (or right mouse button) is pressed." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Crosshair Position (Multi-Point Drag): This method digitizes multiple (x,y) points as the right mouse button is pressed and the mouse cursor is dragged." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Center of Gravity (Symbol): Pressing the space bar (or right mouse button) digitizes one single (x,y) point which represents the average data pixel location within a raster scan box. The Search Window setting determines the size of the raster search window box to be used for extracting the Center of Gravity data value."

            Case "HelpOptionsManualAutoX"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpManualAutoX
                Me.LabelHelpOptions1.Text = "Automatic X Increments"
                Me.LabelHelpOptions2.Text = "On: This method increments the manual digitizing crosshair one resolution unit in the current direction after each point is manually digitized." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                            "Off: This method causes the manual digitizing crosshair to remain at the current location after each point is manually digitized."

            ' This key is spelled HelpOptionAngleUnits, without the s after Help that every other
            ' key here has, so a caller must pass exactly that spelling to reach the angle page.
            Case "HelpOptionAngleUnits"
                Me.PictureBoxHelpOptions.Image = My.Resources.xySetupHelpAngle
                Me.LabelHelpOptions1.Text = "Angle Units"
                ' The ranges in this text (0 to 360 degrees, 0 to 2 pi radians) are descriptive
                ' only; nothing in this routine checks them.
                Me.LabelHelpOptions2.Text = "Degrees (0-360): This selection will digitize the chart in standard degrees with a required range of 0 to 360 degrees." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                           "Radians (0-2pi): This selection will digitize the chart in radians with a required range of 0 to 2 pi radians." & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & _
                                           "Polar Orientation: The general orientation of the polar coordinate system should be such that 0 is oriented on the right horizontal axis, while 90 degrees (pi/2) is oriented along the upper vertical axis. See example images above."

            ' Any key not listed above reaches this branch, which closes the form rather than
            ' showing a page with no image or text.
            Case Else
                Me.Close()
        End Select

        ' This runs after the Select, so the panel is made visible only once its image and labels
        ' have been assigned. If an assignment above raises an error, control jumps to PROC_ERR
        ' and this line is skipped.
        Me.PanelHelpOptions.Visible = True


' The normal path and the error path share this single exit point.
PROC_EXIT:
        Exit Sub

PROC_ERR:
        ' cLocation is set to this routine's name before GeneralErrorHandler is called, so the
        ' handler runs with the failing location already recorded in that non-local variable.
        cLocation = "formXYHelp: ShowXYHelpOptions"
        GeneralErrorHandler()
        ' Returning through PROC_EXIT ends the routine after the error is handled, and nothing
        ' resumes at the failing line. Any image or label assigned before the error keeps its new
        ' value, and this call does not set PanelHelpOptions.Visible.
        GoTo PROC_EXIT

    End Sub
#End Region
End Class
