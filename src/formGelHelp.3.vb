' Fills one shared help panel on this form with a picture, a heading and body text, chosen by the
' help page key in cHelpPage and, for some pages, by the scan mode in iGelScanMode and the mode
' wording strings cGelModeText1, cGelModeText3 and cGelModeText4. Both routines read this shared
' state and never set it, so the caller must set the key and the mode before calling either
' routine. One routine covers the setup option pages. The other covers the drawing tool, density
' profile and results pages. An unrecognised key closes the form, and any runtime error records
' the routine name in cLocation before GeneralErrorHandler is called.
Option Strict Off
Option Explicit On

Imports DTI.ImageMan
Imports DTI.Graphics.Drawing
Imports DTI.Graphics.Drawing.Defaults
Imports System.Math
Imports Microsoft.VisualBasic.PowerPacks
Imports Microsoft.VisualBasic
Partial Public Class formGelHelp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles the setup option help pages. It first picks the word for the box type from the scan
    ''' mode. It then chooses one page by its exact key and writes that page's picture, heading and
    ''' body text into the shared panel controls. The window title is set once for all option pages,
    ''' so every option page shows the same title. Pages that depend on the mode build their text
    ''' from szTemp0 or the mode wording strings instead of keeping separate copies of each
    ''' paragraph.
    ''' </summary>
    Private Sub ShowGelHelpOptions()
        ' Any runtime error below jumps straight to the ER label, so no later step of the page
        ' setup runs after a failure, including making the panel visible.
        On Error GoTo ER
        ' szTemp0 holds the box noun for the current scan mode, and szTemp1 holds the first
        ' paragraph of the background correction page. Both start as empty strings, so the
        ' concatenations below never see Nothing.
        Dim szTemp0 As String = ""
        Dim szTemp1 As String = ""

        ' Pointing both CancelButton and AcceptButton at the same button means that pressing
        ' Escape or Enter has the same effect as clicking that button.
        Me.CancelButton = Me.ButtonHelpOptions
        Me.AcceptButton = Me.ButtonHelpOptions

        Me.Text = "Gel Analysis Options - Help"

        ' Only mode 1 gives "lane". Every other value, including 2, 3 or an unset 0, gives
        ' "segment". For example, iGelScanMode = 3 makes the background page say "corners of the
        ' segment box".
        If iGelScanMode = 1 Then
            szTemp0 = "lane"
        Else
            szTemp0 = "segment"
        End If

        ' Keys are matched as whole strings. A key with different spelling or spacing falls
        ' through to Case Else and closes the form.
        Select Case cHelpPage
            Case "HelpOptionsGelMainImageView"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpView
                Me.LabelHelpOptions1.Text = "Main Image View"
                Me.LabelHelpOptions2.Text = "Maintain Aspect Ratio: This method maintains the original image aspect ratio in the main image viewing area. Although the image may not fill the entire viewing area, the image can be zoomed to increase the size of the image within the viewing area. Note: Image digitizing may be slower while image is zoomed." & vbNewLine & vbNewLine & "Stretch to Fit: This method stretches the image to fill the entire main viewing window, making full use of the entire image viewing area. Although this method may cause some images to appear distorted, the actual digitized data values will not be affected by the stretching."
            Case "HelpOptionsColorMode"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpColor
                Me.LabelHelpOptions1.Text = "Color Mode"
                ' cProductName is spliced into the final note, so the menu path shown to the user
                ' follows that shared value.
                Me.LabelHelpOptions2.Text = "Grayscale Intensity: This method is for analyzing grayscale images by assigning a grayscale value between 0 (least intense) and 255 (most intense) for each pixel in the image." & vbNewLine & "Most gel images should be scanned, saved, and a analyzed in grayscale mode. Color information is rarely useful for distinguishing bands, and can potentially be difficult to analyze accurately." & vbNewLine & vbNewLine & "HSB Color Intensity: This method is for analyzing color images by assigning an intensity value between 0 (least intense) and 255 (most intense) only for pixels of a similar color hue." & vbNewLine & vbNewLine & "Single Color Hue Range: This value determines the color range that will be accepted and digitized as data when using the HSB method (0 = Small color range | 100 = Large color range)." & vbNewLine & vbNewLine & "Note: The Color Depth of the original image can be modified by selecting Modify Image from the Main " & cProductName & " File Menu."
            Case "HelpOptionsBackgroundCorrection"
                Me.LabelHelpOptions1.Text = "Background Correction"
                ' This is the only page where the first paragraph itself changes with the mode.
                ' Mode 1 shows the lane picture and the baseline subtraction paragraph. Any other
                ' mode shows the segment picture and the no-correction paragraph. The remaining
                ' paragraphs are shared and are added below.
                If iGelScanMode = 1 Then
                    Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpBackgroundLane
                    szTemp1 = "Standard Mode (Density Profile Baseline Subtraction): This mode uses the local minima values at the edge of each band's density profile as background. This method generally requires no additional background correction."
                Else
                    Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpBackgroundSeg
                    szTemp1 = "No Background Correction: This mode accepts the intensity value of each pixel without modification. If the background in not zero (white or black), then a background correction should generally be used."
                End If
                ' szTemp1 goes first, followed by the shared list. szTemp0 appears twice in the
                ' interpolation descriptions. With mode 1, both read "edges of the lane box" and
                ' "corners of the lane box". With mode 2, both read "segment box".
                Me.LabelHelpOptions2.Text = szTemp1 & vbNewLine & vbNewLine & "Subtract Single Region Background Value: This mode subtracts a user defined background value from all pixels." & vbNewLine & vbNewLine & "Subtract Upper and Lower Edge Interpolation: This mode subtracts pixel values interpolated from the pixel values at the upper and lower edges of the " & szTemp0 & " box." & vbNewLine & vbNewLine & "Subtract Four Corners Interpolation: This mode subtracts pixel values interpolated from the pixel values at the four corners of the " & szTemp0 & " box." & vbNewLine & vbNewLine & "Calibrate Image Background: This calibration mode stretches the low end of the pixel spectrum to force the background pixels to zero." & vbNewLine & vbNewLine & "Calibrate Overall Image: This calibration mode stretches the entire pixel spectrum to approximate multiple user defined pixel values." & vbNewLine & vbNewLine & "Load Previous Image Calibration: This feature loads the image calibration values saved from a previous Background or Overall Image calibration session."
            Case "HelpOptionsOpticalIntensity"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpOptical
                Me.LabelHelpOptions1.Text = "Optical Intensity Calculation"
                ' The run of extra vbNewLine pairs pushes the second paragraph well down the
                ' label. Removing them changes where the logarithmic paragraph sits relative to
                ' the picture.
                Me.LabelHelpOptions2.Text = "Linear (Standard Reflective Scan): Use this method for images that were scanned in standard reflective mode. Most scanners scan in reflective mode, where the light simply reflects from the surface of the sample." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Logarithmic (Film Transparency Scan): This method may be used for film images that were scanned in a transparency mode. Transparency scanners can shine light completely through the film sample to obtain the image. This method may result in larger errors in the assigned pixel values as the pixel intensities approach saturation."
            Case "HelpOptionsScanDirection"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpDirection
                Me.LabelHelpOptions1.Text = "Scan Direction"
                ' The empty strings joined here add nothing, so the spacing comes only from the
                ' vbNewLine constants around them.
                Me.LabelHelpOptions2.Text = "Top to Bottom: This method analyzes the image in the top to bottom direction. Use this method if the bands migrate from the top of the image to the bottom of the image." & vbNewLine & vbNewLine & "" & vbNewLine & vbNewLine & "" & vbNewLine & "Bottom to Top: This method analyzes the image in the bottom to top direction. Use this method if the bands migrate from the bottom of the image to the top of the image."
            Case "HelpOptionsLaneDrawing"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpDrawingLane
                Me.LabelHelpOptions1.Text = "Lane Drawing Method"
                Me.LabelHelpOptions2.Text = "Standard Drawing Mode: This method allows the user to draw each lane box individually by simply clicking and dragging the mouse cursor. The lane boxes can also be re-sized and moved individually." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Clone Drawing Mode: This method duplicates the single user defined lane box at specified horizontal offsets. Re-sizing or moving any lane box will re-size and move all other lanes on the image." & vbNewLine & vbNewLine & "Lanes: This is the total number of lane boxes to be drawn on the image when using Clone Drawing Mode. The lanes value can also be adjusted from the Options Menu during lane drawing." & vbNewLine & vbNewLine & "Horizontal Spacing (Pixels): This is the horizontal offset (in scanner pixel units) between lane boxes in Clone Drawing Mode. The horizontal spacing value can also be adjusted from the Options Menu during lane drawing." & vbNewLine & vbNewLine & "Note: Clone Drawing Mode can be toggled On and Off during the lane drawing process to allow for individual adjustment of lane positions and sizes."
            Case "HelpOptionsSegmentDrawing"
                ' The picture and heading are set only for modes 2 and 3. For mode 1 or any other
                ' value, they keep whatever the controls held before, while the body text below is
                ' still replaced.
                If iGelScanMode = 2 Then
                    Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpDrawingSeg
                    Me.LabelHelpOptions1.Text = "Segment Drawing Method"
                End If
                If iGelScanMode = 3 Then
                    Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpDrawingDot
                    Me.LabelHelpOptions1.Text = "Dot Blot Segment Drawing Method"
                End If
                ' The body text is built from cGelModeText3 and cGelModeText1, so its wording
                ' follows whatever those shared strings hold for the current mode. One phrase,
                ' "during segment drawing", is fixed text and does not change with the mode.
                Me.LabelHelpOptions2.Text = "Standard Drawing Mode: This method allows the user to draw each " & cGelModeText3 & " Box individually by simply clicking and dragging the mouse cursor. The " & cGelModeText1 & " Boxes can also be re-sized and moved individually." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Clone Drawing Mode: This method duplicates the single user defined " & cGelModeText1 & " Box at specified horizontal and vertical offsets. Re-sizing or moving any " & cGelModeText1 & " will re-size and move all other " & cGelModeText1 & " on the image." & vbNewLine & vbNewLine & "Columns | Rows: This is the total number of " & cGelModeText1 & " columns and rows to be drawn on the image when using Clone Drawing Mode. The number of columns and rows can also be adjusted from the Options Menu during " & cGelModeText1 & " drawing." & vbNewLine & vbNewLine & "Horizontal | Vertical Spacing (Pixels): This is the horizontal and vertical offset (in scanner pixel units) between each " & cGelModeText1 & " in Clone Drawing Mode. These values can also be adjusted from the Options Menu during segment drawing." & vbNewLine & vbNewLine & "Note: Clone Drawing Mode can be toggled On and Off during the " & cGelModeText1 & " drawing process to allow for individual adjustment of " & cGelModeText1 & " positions and sizes."
            Case "HelpOptionsSegmentLineType"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpLineType
                Me.LabelHelpOptions1.Text = "Segment Box Line Type"
                ' Seven and then six line breaks separate the three line type descriptions. This
                ' spaces them down the label in step with the picture beside it.
                Me.LabelHelpOptions2.Text = "Solid: This option draws the segment boxes using a solid line." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Dashed: This option draws the segment boxes using a dashed line." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Dotted: This option draws the segment boxes using a dotted line."
            Case "HelpOptionsLaneWidth"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpLaneWidth
                Me.LabelHelpOptions1.Text = "Lane Width"
                Me.LabelHelpOptions2.Text = "Variable: This option allows the lane boxes to be drawn at any user defined width. The lane box should generally encompass the width of the entire lane." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Single Pixel: This option only allows lane boxes to be drawn with a width of a single scanner pixel unit. The method can be useful in reducing problems associated with 'smiles' or 'tilted' lanes."
            Case "HelpOptionsSaturationChecking"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpSaturation
                Me.LabelHelpOptions1.Text = "Saturation Checking"
                Me.LabelHelpOptions2.Text = "Off: This option does not provide a warning to the user when multiple adjoining pixels are at the same apparent pixel saturation value." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "On: This option provides a warning to the user when multiple adjoining pixels are at the same apparent pixel saturation value."
            Case "HelpOptionsACGTSequenceMode"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpSequence
                Me.LabelHelpOptions1.Text = "ACGT Sequence Mode"
                ' The text tells the user that sequence mode allows at most 4 lanes. No such limit
                ' is enforced anywhere in this routine.
                Me.LabelHelpOptions2.Text = "Off: This option assumes the image is a standard gel, and does not attempt to determine any base pair (ACGT) sequence for the gel." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "On: This option determines a base pair (ACGT) sequence for a DNA type gel based on migration distance of bands in the A, C, G, and T lanes. This method only allows a maximum of 4 lanes."
            Case "HelpOptionsGelSpeed"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelSetupHelpSpeed
                Me.LabelHelpOptions1.Text = "Digitizing Speed"
                Me.LabelHelpOptions2.Text = "Standard: This mode displays the gel digitizing process as the image is being digitized." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Turbo: This mode does not display the gel digitizing process as the image is being digitized. This mode can be used when maximum digitizing speed is required."
            ' Close does not leave the Sub. Execution continues after End Select, so the panel is
            ' still made visible on a form that is closing.
            Case Else
                Me.Close()
        End Select
        ' The panel is shown only after its picture and text are filled in, so the user does not
        ' see stale content being replaced.
        Me.PanelHelpOptions.Visible = True

        Exit Sub
' Error path for this routine. It is reached only through On Error GoTo, because the normal path
' leaves at Exit Sub just above.
ER:
        ' GeneralErrorHandler takes no arguments, so the routine name is passed through the shared
        ' cLocation variable, which must be set before the call.
        cLocation = "formGelHelp: ShowGelHelpOptions"

        GeneralErrorHandler()

    End Sub

    ''' <summary>
    ''' Handles the help pages opened from the main analysis tools, the density profile tools and
    ''' the results screen. Unlike the options routine, each case sets its own window title, so the
    ''' title follows the key. The three drawing pages put cGelModeText4 into both the title and the
    ''' heading. The Results page is the only one that depends on iGelScanMode. It picks a different
    ''' closing line for mode 1 than for all other modes.
    ''' </summary>
    Private Sub ShowGelHelpMessageMain()
        ' Any runtime error jumps to ER, which skips the rest of the page setup, including showing
        ' the panel.
        On Error GoTo ER
        ' szTemp0 is used only by the Results page to hold its final "Go Back" line. It starts
        ' empty so the concatenation stays valid for every key.
        Dim szTemp0 As String = ""

        ' As in the options routine, Enter and Escape both act on the same button.
        Me.CancelButton = Me.ButtonHelpOptions
        Me.AcceptButton = Me.ButtonHelpOptions

        Select Case cHelpPage
            Case "HelpMessageMainDrawingLanes"
                ' The drawing lanes, segments and dot blot pages all use cGelModeText4 for their
                ' title and heading. Which noun appears therefore depends on that shared string,
                ' not on which of the three keys was chosen.
                Me.Text = "Drawing " & cGelModeText4 & " - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpDrawLanes
                Me.LabelHelpOptions1.Text = "Drawing " & cGelModeText4
                Me.LabelHelpOptions2.Text = "Lane Boxes can be created by clicking and dragging the mouse on the main image. To optimize quantification, the Lane Boxes should generally be drawn large enough to include background space at the top, bottom, and sides of each Lane. The Lane Box coordinates will be displayed in the Setup Grid at the right side of the analysis window." & vbNewLine & vbNewLine & "While the mouse button remains pressed, the keyboard arrow keys and the crosshair magnification window in the upper right corner of the analysis window can be used for precise alignment of the Lane Boxes. In addition, there are several Zoom settings that can be used to magnify the image to allow for more precise Lane Box drawing." & vbNewLine & vbNewLine & "Lanes Boxes can be moved and resized by moving the mouse cursor over the Lane Box until the mouse cursor changes to indicate the moving or dragging mode." & vbNewLine & vbNewLine & "Lane Boxes can also be copied, deleted, aligned, etc. by selecting the appropriate option from the Options Menu. Lane names and positions can be directly edited by double clicking on the Lane coordinates in the Setup Grid."
            Case "HelpMessageMainDrawingSegments"
                Me.Text = "Drawing " & cGelModeText4 & " - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpDrawSegments
                Me.LabelHelpOptions1.Text = "Drawing " & cGelModeText4
                Me.LabelHelpOptions2.Text = "Segment Boxes can be created by clicking and dragging the mouse on the main image. To optimize quantification, the Segment Boxes should generally be drawn large enough to include background space around the edges each Segment. The Segment Box coordinates will be displayed in the Setup Grid at the right side of the analysis window." & vbNewLine & vbNewLine & "While the mouse button remains pressed, the keyboard arrow keys and the crosshair magnification window in the upper right corner of the analysis window can be used for precise alignment of the Segment Boxes. In addition, there are several Zoom settings that can be used to magnify the image to allow for more precise Segment Box drawing." & vbNewLine & vbNewLine & "Segment Boxes can be moved and resized by moving the mouse cursor over the Segment Box until the mouse cursor changes to indicate the moving or dragging mode." & vbNewLine & vbNewLine & "Segment Boxes can also be copied, deleted, aligned, etc. by selecting the appropriate option from the Options Menu. Segment names and positions can be directly edited by double clicking on the Segment coordinates in the Setup Grid."
            Case "HelpMessageMainDrawingDotBlots"
                Me.Text = "Drawing " & cGelModeText4 & " - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpDrawDotBlots
                Me.LabelHelpOptions1.Text = "Drawing " & cGelModeText4
                Me.LabelHelpOptions2.Text = "Dot Blot Boxes can be created by clicking and dragging the mouse on the main image. To optimize quantification, the Dot Blot Ellipse should generally be drawn large enough to include background space around the edges each Dot Blot. The Dot Blot Box coordinates will be displayed in the Setup Grid at the right side of the analysis window." & vbNewLine & vbNewLine & "While the mouse button remains pressed, the keyboard arrow keys and the crosshair magnification window in the upper right corner of the analysis window can be used for precise alignment of the Dot  Blot Boxes. In addition, there are several Zoom settings that can be used to magnify the image to allow for more precise Dot Blot Box drawing." & vbNewLine & vbNewLine & "Dot Blot Boxes can be moved and resized by moving the mouse cursor over the Dot Blot Box until the mouse cursor changes to indicate the moving or dragging mode." & vbNewLine & vbNewLine & "Dot Blot Boxes can also be copied, deleted, aligned, etc. by selecting the appropriate option from the Options Menu. Dot Blot Segment names and positions can be directly edited by double clicking on the Dot Blot Segment coordinates in the Setup Grid."
            Case "HelpMessageMainMeasuring"
                Me.Text = "Distance Measuring Tool - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpMeasure
                Me.LabelHelpOptions1.Text = "Distance Measuring Tool"
                Me.LabelHelpOptions2.Text = "This tool may be used to measure distance on the image in the horizontal (x), vertical (y), and combined (z) directions. Simply click the mouse at the point where you want to begin the measurement, and drag the mouse cursor to any point on the image. The data can be displayed in pixels, inches, or centimeters (inches and centimeters measurements depend upon the dpi value of the original image which may not be available in some images)."
            Case "HelpMessageMainBackgroundSubtract"
                Me.Text = "Background Subtraction - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpBackground
                Me.LabelHelpOptions1.Text = "Background Subtraction"
                Me.LabelHelpOptions2.Text = "To define a Background Subtraction value to be subtracted from all pixels as they are being analyzed, use the mouse to draw a small box on a portion of the gel that best approximates the background. This box should generally be drawn relatively small, and should represent the average pixel values you want to subtract."
            Case "HelpMessageMainBackgroundCalibrate"
                Me.Text = "Background Calibration - Help"
                ' The background subtraction page and the background calibration page use the same
                ' picture resource. Only their title, heading and text differ.
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpBackground
                Me.LabelHelpOptions1.Text = "Background Calibration"
                Me.LabelHelpOptions2.Text = "To define a Background Calibration value for this gel, use the mouse to draw a small box on a portion of the gel that best approximates the background. This box should generally be drawn relatively small, and should represent the average pixel values which you want to use to stretch the low end of the pixel spectrum to force the background values to zero."
            Case "HelpMessageMainImageCalibrate"
                Me.Text = "Image Calibration - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpCalibrate
                Me.LabelHelpOptions1.Text = "Image Calibration"
                Me.LabelHelpOptions2.Text = "To Calibrate the entire pixel spectrum for this image, use the mouse to draw small boxes on portions of the image that contains pixels of uniform intensity to assign a pixel calibration value. This boxes should generally be drawn relatively small, and should represent a region of pixels of uniform intensity which you want to use to calibrate the image. The Pixel Calibration boxes can be defined as regions of the gel image you want to calibrate, or regions of a calibration strip on the image that used to normalize the pixel spectrum."
            Case "HelpMessageMainDefineHSB"
                Me.Text = "Defining HSB Color - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelButtonHelpHSB
                Me.LabelHelpOptions1.Text = "Defining HSB Color"
                Me.LabelHelpOptions2.Text = "To define a Color for HSB Color Mode Analysis, use the mouse to click on the center of the most intense colored band of interest. This band should represent the Color (HSB) you want to analyze. The software will assign an intensity value between 0 (least intense) and 255 (most intense) only for pixels of a similar color Hue to the defined color Hue." & vbNewLine & vbNewLine & "Although the software can analyze the image in HSB Color Mode to differentiate colors, gel images are generally best analyzed as Grayscale images."
            Case "HelpToolsDensityGeneral"
                Me.Text = "Density Profile - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelDensityHelpGeneral
                Me.LabelHelpOptions1.Text = "Density Profile"
                ' This page explains how each density profile point is formed and how peak areas
                ' are measured above straight-line baselines. Keep this text in line with the
                ' density profile code if that behaviour changes.
                Me.LabelHelpOptions2.Text = "This screen displays the (x,y) values associated with the Density Profile for the current lane. Each peak represents a band in that lane. The baselines are automatically estimated by the software, and can be modified by the user. The toolbar below the density profile contains multiple options that are described in the Density Profile Help menu. " & vbNewLine & vbNewLine & "Each (x,y) data point in the Density Profile is obtained by summing the grayscale pixel values horizontally across the lane. As a result, bands manifest themselves as peaks in the Density Profile. Generally the more intense the band the higher the peak, and the larger the band the wider the peak. Therefore, integrating the area under these peaks accounts for both the intensity and size of each band." & vbNewLine & vbNewLine & "Noise, overlapping peaks, weak signals, etc. may cause the software to miss peaks, find extra peaks, or not set the endpoints of some peaks at their proper locations. The toolbar options can be used to add or delete peaks, and the baselines endpoints can also be dragged by the user. To adjust the endpoint of any peak, simply click the mouse on the drag box associated with that endpoint. Density Profile peaks cannot overlap." & vbNewLine & vbNewLine & "The baselines for each peak are straight lines drawn from the left and right endpoints of each peak. The baselines are used to determine the background value for each peak, and thus the integrated area of each peak will only include values above the local background. Proper placement of baselines is critical to obtaining accurate peak quantification."
            Case "HelpToolsDensityResolve"
                Me.Text = "Resolve Peaks - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelDensityHelpResolve
                Me.LabelHelpOptions1.Text = "Resolve Peaks"
                ' The blocks of repeated line breaks set the vertical position of each paragraph.
                ' Editing the wording may require adjusting them to keep each paragraph beside its
                ' picture area.
                Me.LabelHelpOptions2.Text = "The software may miss peaks, find extra peaks, or not resolve overlapping peaks. The Resolve Peaks feature can be used to overlay Gaussian peaks on the density profile to estimate where the baseline should be set if the peaks were represented by a Normal distribution. " & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "The three Gaussian peaks in the upper left corner of the density profile can be used to overlay the peaks you want to fit. You can use one, two, or all three of the Gaussian peaks to fit single, double, or triple peaks." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "The Gaussian peaks should be dragged and resized to overlay the density profile peaks you want to fit. To obtain the best fit, you may want to Maximize the Window to assist in visually overlaying the peaks." & vbNewLine & vbNewLine & vbNewLine & vbNewLine & "After the Gaussian peaks have been overlaid on the density profile, press Enter to automatically estimate the locations of the baselines that best fit the density profile for those peaks. Confirm visually that the new baseline locations are acceptable. Additional sessions using the Resolve Peaks feature can allow additional peaks to be resolved for that lane."
            Case "HelpToolsResults"
                Me.Text = "Results - Help"
                Me.PictureBoxHelpOptions.Image = My.Resources.gelResultsHelp
                ' Mode 1 returns the user to the density profile. Any other mode names the drawing
                ' screen using cGelModeText3. For example, with mode 2 the line reads "Go Back: To
                ' go back to the " followed by cGelModeText3 and " Drawing screen.".
                If iGelScanMode = 1 Then
                    szTemp0 = "Go Back: To go back to the Density Profile screen."
                Else
                    szTemp0 = "Go Back: To go back to the " & cGelModeText3 & " Drawing screen."
                End If
                Me.LabelHelpOptions1.Text = "Results"
                ' szTemp0 is appended last, after an empty string that adds nothing, so the
                ' mode-dependent "Go Back" line always ends the results text.
                Me.LabelHelpOptions2.Text = "Save to Clipboard: Copies the current gel data results as Text to the Clipboard, which and allows the data to be pasted into other programs, such as spreadsheet, data analysis, or graphics software." & vbNewLine & vbNewLine & "Save to File: Saves the current gel data results as Text to a File which allows the data to be read into other programs, such as spreadsheet, data analysis, or graphics software." & vbNewLine & vbNewLine & "Expand Results Grid: Increases the size of the results grid to display information for additional segments." & vbNewLine & vbNewLine & "Normalize: The Pixel Total values for all the segments will be Normalized to a user defined segment. Normalization can be undone." & vbNewLine & vbNewLine & "Show Concentration: A Concentration calibration curve based on the Pixel Total values will be displayed if 2 or more calibration values have been entered." & vbNewLine & vbNewLine & "Show Molecular Weight: A Molecular Weight calibration curve based on the Y Position values will be displayed if 2 or more Mol Weight calibration values have been entered." & vbNewLine & vbNewLine & "" & szTemp0
            ' An unknown key closes the form without setting the title, picture or text. Because
            ' Close does not exit the Sub, the panel is still made visible afterward.
            Case Else
                Me.Close()
        End Select
        ' The panel is made visible only after the selected page's content has been assigned.
        Me.PanelHelpOptions.Visible = True
        Exit Sub
' Error path, reached only through On Error GoTo. The normal path ends at Exit Sub.
ER:
        ' The routine name is placed in the shared cLocation before GeneralErrorHandler runs,
        ' because that call takes no arguments.
        cLocation = "formGelHelp: ShowGelHelpMessageMain"

        GeneralErrorHandler()

    End Sub
End Class
