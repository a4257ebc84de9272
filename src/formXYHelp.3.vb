' Shows the help page named by cHelpPage when the form appears: mode keys fill the mode panel
' here, option and demo keys go to their own routines, and the two general keys set up the general
' panel in place. Unknown keys close the form. Every branch that shows content points both
' AcceptButton and CancelButton at that panel's button, so Enter and Escape both trigger it.
' cHelpPage must already hold a key when the form is shown, because the Shown handler only reads
' it. The mode routine sends runtime errors to GeneralErrorHandler after storing its own name in
' cLocation.
Partial Public Class formXYHelp
    Inherits System.Windows.Forms.Form

#Region " Variable Declarations and Constructor *************************************************************"

    ''' <summary>
    ''' Shown is raised once, the first time the form is displayed, so routing happens after the
    ''' window is on screen; formMain.MyDelay(100) is called before the key is examined.
    ''' </summary>
    Private Sub formXYHelp_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        'Select Case to direct user to the proper routine
        '******************************************************
        formMain.MyDelay(100)
        ' Keys are compared as whole strings, so a caller must spell them exactly as listed here,
        ' for example "HelpOptionAngleUnits" has no "s" after "Option", unlike the other option
        ' keys.
        Select Case cHelpPage
            ' The ten mode keys only pick the routine; ShowXYHelpMode looks at cHelpPage again to
            ' decide which mode's text and image to load.
            Case Is = "HelpModeB1", "HelpModeB2", "HelpModeB3", "HelpModeB4", "HelpModeB5", "HelpModeB6", _
                      "HelpModeB7", "HelpModeB8", "HelpModeB9", "HelpModeB10"
                ShowXYHelpMode()

            ' Twenty option keys are collected here and passed on unchanged; ShowXYHelpOptions
            ' reads cHelpPage itself to pick the page.
            Case Is = "HelpOptionsXYMainImageView", "HelpOptionsColorType", "HelpOptionsScale", "HelpOptionsScaleTimeDate", _
                      "HelpOptionsLineSide", "HelpOptionsLineDirection", "HelpOptionsGridLine", "HelpOptionsLineAlgorithm", "HelpOptionsSpeed", _
                      "HelpOptionsMultiLine", "HelpOptionsCyclicFollow", "HelpOptionsCyclicReversal", "HelpOptionsBarType", _
                      "HelpOptionsDashedMethod", "HelpOptionsContourFollow", "HelpOptionsContourMethod", _
                      "HelpOptionsRasterDirection", "HelpOptionsManualMethod", "HelpOptionsManualAutoX", "HelpOptionAngleUnits"
                ShowXYHelpOptions()

            ' The six demo keys run in parallel with the ten mode keys, but there are only six, B1
            ' to B6.
            Case Is = "HelpDemoB1", "HelpDemoB2", "HelpDemoB3", "HelpDemoB4", "HelpDemoB5", "HelpDemoB6"
                ShowXYHelpDemo()

            Case Is = "HelpXYGeneral"
                'General help for the XY mode
                LabelHelpGeneral2.Text = ""
                PictureBoxHelpGeneral.Image = Nothing
                ' The XY general page first calls ShowXYGeneralMenus, then makes its own help menu
                ' visible.
                ShowXYGeneralMenus()
                mnuHelpXY.Visible = True
                Me.Text = "(x,y) Digitizing Help"
                ' Enter and Escape are both tied to the same button, which acts as the general
                ' panel's close or confirm control.
                Me.CancelButton = ButtonHelpGeneral
                Me.AcceptButton = ButtonHelpGeneral
                PanelHelpGeneral.Visible = True

            ' The graphing page uses the same general panel as the XY page but does not call
            ' ShowXYGeneralMenus, and it reveals mnuHelpGraph instead of mnuHelpXY.
            Case Is = "HelpGraph"
                LabelHelpGeneral2.Text = ""
                PictureBoxHelpGeneral.Image = Nothing
                mnuHelpGraph.Visible = True
                Me.Text = "Graphing Help"
                Me.CancelButton = ButtonHelpGeneral
                Me.AcceptButton = ButtonHelpGeneral
                PanelHelpGeneral.Visible = True

            ' Any key not listed above closes the form at once, so an unrecognised request shows
            ' no help.
            Case Else
                Me.Close()

        End Select


    End Sub

    'Help information for each XY Mode
    '*****************************************************************************************************
    Private Sub ShowXYHelpMode()
        ' A runtime error anywhere below jumps to ErrorHandler, so the panel is not revealed for
        ' that call.
        On Error GoTo ErrorHandler

        ' Dialog buttons and caption are set before the content, so they apply whichever mode key
        ' is matched.
        Me.CancelButton = ButtonHelpMode
        Me.AcceptButton = ButtonHelpMode
        Me.Text = "Graph Digitizing Mode - Help"
        ' Each of the ten branches fills the same four controls: picture, title label, description
        ' label and feature label.
        Select Case cHelpPage
            Case Is = "HelpModeB1"
                ' Resource image names carry the same number as the key, so "HelpModeB1" maps to
                ' xySetupModeButton1 and "HelpModeB10" to xySetupModeButton10.
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton1
                LabelHelpMode1.Text = "Standard Line"
                LabelHelpMode2.Text = "Select this mode for graphs that contain one or more continuous curves " & _
                                      "that do not intersect other printed material (such as other curves, printed text, etc.). " & _
                                      "The UN-SCAN-IT software will automatically follow along the desired curve, and " & _
                                      "extract the corresponding (x,y) values."
                ' The feature list is one string with an item on each line, built with
                ' ControlChars.NewLine, and every item is indented by two spaces.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Line Following" & ControlChars.NewLine & _
                                      "  Grid Line Filters" & ControlChars.NewLine & _
                                      "  Selectable Point Assignment Methods" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Interactive Pausing" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB2"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton2
                LabelHelpMode1.Text = "Intersecting Line"
                LabelHelpMode2.Text = "Select this mode for graphs that contain one or more continuous curves " & _
                                      "that intersect each other. The UN-SCAN-IT software will automatically follow along " & _
                                      "the desired curve, and pause when an intersection is encountered."
                ' The intersecting-line feature list replaces the digitizing-speed entry of the
                ' standard-line list with multi-line methods.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Line Following" & ControlChars.NewLine & _
                                      "  Grid Line Filters" & ControlChars.NewLine & _
                                      "  Selectable Point Assignment Methods" & ControlChars.NewLine & _
                                      "  Selectable Multi-line Methods" & ControlChars.NewLine & _
                                      "  Interactive Pausing" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB3"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton3
                LabelHelpMode1.Text = "Cyclic Graph"
                LabelHelpMode2.Text = "Select this mode for graphs that are cyclic in nature, where the data are " & _
                                      "ordered in both the >>> Left to Right >>> and <<< Right to Left <<< directions " & _
                                      "(cyclic voltamagrams are an example of this type of graph). This mode allows the " & _
                                      "insertion of a turn around point, which automatically switches the Line Follow Direction " & _
                                      "and the Line Follow Side."
                ' The cyclic list has five items, because it drops point assignment from the
                ' standard-line set.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Line Following" & ControlChars.NewLine & _
                                      "  Grid Line Filters" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Interactive Pausing" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB4"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton4
                LabelHelpMode1.Text = "Bar Graph/Mass Spec"
                LabelHelpMode2.Text = "Select this mode for graphs that are made up of quantized vertical bar " & _
                                      "values, rather than a standard continuous curve (mass spectrometer charts are " & _
                                      "an example of this type of graph). This mode allows the data to be converted to " & _
                                      "discrete evenly spaced bar type values in the X direction by finding the nearest " & _
                                      "X (and associated Y) value for each user defined step along the X axis."
                ' Bar and dashed modes list a single grayscale grid line filter, not the plural
                ' grid line filters of the line modes.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Line Following" & ControlChars.NewLine & _
                                      "  Grayscale Grid Line Filter" & ControlChars.NewLine & _
                                      "  Selectable Bar Side" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Interactive Pausing" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB5"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton5
                LabelHelpMode1.Text = "Dashed/Dotted Line"
                LabelHelpMode2.Text = "Select this mode for graphs that contain one or more curves that are not " & _
                                      "continuous (such as dashed lines, dotted lines, etc.). The user will interact with " & _
                                      "a limited vertical search range, and will guide the automatic digitizing crosshair " & _
                                      "along the data line of interest."
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Line Following" & ControlChars.NewLine & _
                                      "  Grayscale Grid Line Filter" & ControlChars.NewLine & _
                                      "  Adjustable Search Window" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Interactive Pausing" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB6"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton6
                LabelHelpMode1.Text = "Contour Plot"
                LabelHelpMode2.Text = "Select this mode for images that contain one (or more) contour curves. " & _
                                      "Contour curves are not single valued curves, and may contain more than one Y value " & _
                                      "for each X value. The user will pre-select a limited vertical search range, " & _
                                      "will guide the automatic digitizing crosshair along the data line of interest. The " & _
                                      "Line Follow Direction and Line Follow Side will automatically switch to assist in " & _
                                      "following the contour curve in a vectorized manner."
                ' Contour mode is the only one in this routine that lists automatic direction
                ' switching, and it leaves out interactive pausing.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Line Following" & ControlChars.NewLine & _
                                      "  Grid Line Filters" & ControlChars.NewLine & _
                                      "  Adjustable Search Window" & ControlChars.NewLine & _
                                      "  Automatic Direction Switching" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB7"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton7
                LabelHelpMode1.Text = "Shapes/Drawings"
                LabelHelpMode2.Text = "Select this Shapes/Drawings raster scan mode for images that contain " & _
                                      "points, lines, shapes or objects where the digitized data values of all " & _
                                      "the corresponding pixels in the region are to be determined. This scan mode " & _
                                      "can be useful for simple shapes or simple drawings. The data values from raster " & _
                                      "scans are not vectorized, and the digitized data array is not in a standard " & _
                                      "sequential order."
                ' The two raster scan modes, B7 and B8, share a three-item feature list.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Data Digitizing" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB8"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton8
                LabelHelpMode1.Text = "Symbols/Scatter Plot"
                LabelHelpMode2.Text = "Select this Symbols/Scatter Plot raster scan mode for images that contain " & _
                                      "scattered non-connected data points or symbols (i.e. circles, squares, etc). " & _
                                      "The UN-SCAN-IT software assigns a single data value at the center of each " & _
                                      "point or symbol. Although this scan mode can be useful for scatter plots, it " & _
                                      "may be quite slow. A faster alternative to this mode may be the Symbols option " & _
                                      "in Manual mode. The digitized data is non-vectorized."
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Colored Data Digitizing" & ControlChars.NewLine & _
                                      "  Selectable Digitizing Speed" & ControlChars.NewLine & _
                                      "  Auto/Manual Mode Switching"

            Case Is = "HelpModeB9"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton9
                LabelHelpMode1.Text = "(x,y) Digitizing Tablet"
                LabelHelpMode2.Text = "Select this Manual mode for virtually any type of graph or image. " & _
                                      "This mode is like a digitizing tablet, where the crosshair can be moved to any point " & _
                                      "on the image and the (x,y) data value displayed and digitized. This method is " & _
                                      "useful for scatter plots, image measurements, messy images, or any other image " & _
                                      "that is not readily digitized using an automatic mode. Scatter plots can also be " & _
                                      "digitized in this mode using the Symbol recognition feature."
                ' The two tablet modes, B9 and B10, share point assignment and raster symbol
                ' digitizing, then differ in their last item.
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Selectable Point Assignment" & ControlChars.NewLine & _
                                      "  Raster Symbol Digitizing" & ControlChars.NewLine & _
                                      "  Automatic X Increments"

            Case Is = "HelpModeB10"
                PictureBoxHelpMode.Image = My.Resources.xySetupModeButton10
                LabelHelpMode1.Text = "Polar Digitizing Tablet"
                ' Chr(216) is joined in wherever the angle symbol appears; Chr converts through
                ' the current ANSI code page, so the glyph shown depends on the system's code
                ' page.
                LabelHelpMode2.Text = "Select this Manual mode for graphs that are represented in a Polar " & _
                                      "coordinate system (r, " & Chr(216) & "). The r values must be positive, " & _
                                      "and the " & Chr(216) & " values must be between 0 and 360 (or 0 and 2pi). " & _
                                      "The crosshair can be moved to any point on the image and the " & _
                                      "(r, " & Chr(216) & ") data value displayed and digitized. Polar scatter plots can also be " & _
                                      "digitized in this mode using the Symbol recognition feature."
                LabelHelpMode3.Text = "Features:" & ControlChars.NewLine & _
                                      "  Selectable Point Assignment" & ControlChars.NewLine & _
                                      "  Raster Symbol Digitizing" & ControlChars.NewLine & _
                                      "  Degrees and Radians Units"

            ' Only reached if this routine is called with a non-mode key, since the Shown handler
            ' sends only B1 to B10 here; Close does not leave the routine, so execution still
            ' carries on to the panel line below.
            Case Else
                Me.Close()

        End Select

        ' The panel is revealed only after its picture and labels are filled, so it never appears
        ' with partial content.
        PanelHelpMode.Visible = True

        ' Exit Sub keeps the normal path from falling into the error handler's code.
        Exit Sub

ErrorHandler:
        ' The routine name is stored before GeneralErrorHandler is called, so it is in place when
        ' that shared handler runs.
        cLocation = "formXYHelp: ShowXYHelpMode"
        GeneralErrorHandler()


    End Sub

#End Region

End Class
