' Chooses and fills one help panel, based on the shared cHelpPage key that the Shown handler
' reads, so the key has to be assigned before the form is first shown. Load runs first: it
' rescales fonts when the DPI ratio is not 1, resets iLocalExit and iCancelFlag to zero, and hides
' the help menu. Shown then pauses briefly and routes the key to one panel-filling routine, or
' sets up the general page directly. ShowGelHelpMode fills one picture and three labels for one of
' six analysis modes. Keys that match no group close the form.
Partial Public Class formGelHelp
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load runs before Shown, so the flags are reset and the menu is hidden before any page is
    ''' chosen. Only the general page turns the menu back on.
    ''' </summary>
    Private Sub formHelpGel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A ratio of exactly 1 leaves the designed font sizes alone. Any other value, for example
        ' 1.5, makes AdjustFontsDpi run once per load.
        If (sSystemDpiRatio <> 1) Then
            Call AdjustFontsDpi()
        End If

        ' Both flags start at zero on every load, so values left from an earlier opening of this
        ' form do not carry over.
        iLocalExit = 0
        iCancelFlag = 0

        ' Hidden by default so that the mode, options, message and demo pages show without the
        ' menu strip. The HelpGelGeneral branch below is the only place in this file that makes it
        ' visible.
        mnuHelpGel.Visible = False

    End Sub

    Private Sub formGelHelp_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '################################################################################################
        '#procedure name: formGelHelp_shown
        '#This routine determines which of the five types of help screen will be displayed, depending 
        '#on which routine called formHelpGel:
        '#   1) Help Mode Message
        '#   2) Help Options Message
        '#   3) Help About Gel Message
        '#   4) Help Demo Message
        '#   5) General Gel Help
        '################################################################################################
        formMain.MyDelay(100)    'small amount of delay to let the screen refresh
        ' Each group of keys goes to one routine. For example, "HelpOptionsLaneWidth" reaches
        ' ShowGelHelpOptions and "HelpDemoB3" reaches ShowGelHelpDemo. A key that is in no list
        ' falls to Case Else, and the form closes without showing a panel.
        Select Case (cHelpPage)
            ' These six keys match the six cases in ShowGelHelpMode one for one. That routine
            ' takes no argument and reads cHelpPage again to pick its image and text.
            Case "HelpModeB1", "HelpModeB2", "HelpModeB3", "HelpModeB4", "HelpModeB5", "HelpModeB6"
                ShowGelHelpMode()

                '################################################################################################
            Case "HelpOptionsGelMainImageView", "HelpOptionsColorMode", "HelpOptionsBackgroundCorrection",
            "HelpOptionsOpticalIntensity", "HelpOptionsScanDirection", "HelpOptionsLaneDrawing", "HelpOptionsSegmentDrawing",
            "HelpOptionsSegmentLineType", "HelpOptionsLaneWidth", "HelpOptionsSaturationChecking", "HelpOptionsACGTSequenceMode",
            "HelpOptionsGelSpeed"
                ' The twelve option keys share this call with no argument, so any choice between
                ' them can only come from shared state such as cHelpPage.
                ShowGelHelpOptions()

                '################################################################################################
            Case "HelpMessageMainDrawingLanes", "HelpMessageMainDrawingSegments", "HelpMessageMainDrawingDotBlots",
            "HelpMessageMainMeasuring", "HelpMessageMainBackgroundSubtract", "HelpMessageMainBackgroundCalibrate", "HelpMessageMainImageCalibrate",
            "HelpMessageMainDefineHSB", "HelpToolsDensityGeneral", "HelpToolsDensityResolve", "HelpToolsResults"
                ' Eleven keys share this call, including the HelpTools keys for density and
                ' results as well as the HelpMessageMain ones.
                ShowGelHelpMessageMain()

                '################################################################################################
            Case "HelpDemoB1", "HelpDemoB2", "HelpDemoB3", "HelpDemoB4"
                ' The four demo keys B1 to B4 share this call in the same way as the mode keys.
                ShowGelHelpDemo()

                '################################################################################################
            Case "HelpGelGeneral"
                ' The second label and the picture are cleared before the menus are built. The
                ' general panel therefore opens with no text or image until something fills them.
                LabelHelpGeneral2.Text = ""
                PictureBoxHelpGeneral.Image = Nothing
                ' The menus are built first, and the menu strip is made visible on the next line.
                Call ShowGelGeneralMenus()
                mnuHelpGel.Visible = True

                Me.Text = "Gel Analysis Help"
                ' The same button is both the cancel and the accept button, so pressing Esc or
                ' Enter triggers its click.
                Me.CancelButton = ButtonHelpGeneral
                Me.AcceptButton = ButtonHelpGeneral
                ' The panel is shown last, after the title, the menu and the two buttons have been
                ' set.
                PanelHelpGeneral.Visible = True

                '################################################################################################
            Case Else
                ' Closing here during Shown ends the form for any key outside the four groups and
                ' the general page.
                Close()
        End Select

    End Sub

    '####################################################################################################################################################################
    Private Sub ShowGelHelpMode()
        '###############################################################################################
        '#procedure name: ShowGelHelpMode
        '#This routine shows the help for the six types of analysis modes now available within the software.
        '###############################################################################################
        On Error GoTo L0
        ' The mode page's own button becomes the target for Enter and Esc before the page is
        ' filled, in the same way as the general page does with its button.
        Me.CancelButton = Me.ButtonHelpMode
        Me.AcceptButton = Me.ButtonHelpMode
        Me.Text = "Gel Analysis Mode - Help"

        ' Every case sets the picture and the same three labels. The pairs B1/B2, B3/B4 and B5/B6
        ' keep the same second label and differ only in the image (the "p" or "n" resource
        ' suffix), the title and the Positive or Negative text in the third label.
        Select Case (cHelpPage)
            Case "HelpModeB1"
                PictureBoxHelpMode.Image = My.Resources.gelSetupModeButton1p
                LabelHelpMode1.Text = "Lane Analysis (Positive)"
                ' The long help text is joined with &. Two vbCrLf in a row leave a blank line
                ' between paragraphs inside the label.
                LabelHelpMode2.Text = "Select this mode to obtain a density profile and band analysis for one or more vertical gel lanes or gel sequences. " &
                        "Each lane can contain either a single band or multiple bands. For each lane, the software sums all of the pixel intensities in " &
                        "each horizontal row of the lane, and these summed values for each row represent an (x,y) value in the density profile for that lane." &
                        vbCrLf & vbCrLf &
                        "The software then automatically finds the peaks in that density profile that correspond to each band. Additional peaks can be added or " &
                        "deleted from the density profile, and the background lines can be dragged and adjusted. The pixel sums (above the background level) are then " &
                        "calculated for each band." &
                        vbCrLf & vbCrLf &
                        "When the band calculations for all the lanes have been completed, the digitized band values and parameters are displayed in a " &
                        "spreadsheet format adjacent to the gel image. The digitized gel data can be exported into a spreadsheet or other data analysis software."
                ' The third label gives the heading, a blank line, then the one-sentence rule for
                ' this mode: dark bands on a light background.
                LabelHelpMode3.Text = "Positive Mode" &
                        vbCrLf & vbCrLf &
                        "The Positive mode should be used for images where the gel bands are dark and the background is light."

            Case "HelpModeB2"
                PictureBoxHelpMode.Image = My.Resources.gelSetupModeButton1n
                LabelHelpMode1.Text = "Lane Analysis (Negative)"
                LabelHelpMode2.Text = "Select this mode to obtain a density profile and band analysis for one or more vertical gel lanes or gel sequences. " &
                        "Each lane can contain either a single band or multiple bands. For each lane, the software sums all of the pixel intensities in " &
                        "each horizontal row of the lane, and these summed values for each row represent an (x,y) value in the density profile for that lane." &
                        vbCrLf & vbCrLf &
                        "The software then automatically finds the peaks in that density profile that correspond to each band. Additional peaks can be added or " &
                        "deleted from the density profile, and the background lines can be dragged and adjusted. The pixel sums (above the background level) are then " &
                        "calculated for each band." &
                        vbCrLf & vbCrLf &
                        "When the band calculations for all the lanes have been completed, the digitized band values and parameters are displayed in a " &
                        "spreadsheet format adjacent to the gel image. The digitized gel data can be exported into a spreadsheet or other data analysis software."
                ' The Negative text is the opposite rule, light bands on a dark background. It is
                ' shared word for word with cases B4 and B6.
                LabelHelpMode3.Text = "Negative Mode" &
                        vbCrLf & vbCrLf &
                        "The Negative mode should be used for images where the gel bands are light and the background is dark."

            Case "HelpModeB3"
                PictureBoxHelpMode.Image = My.Resources.gelSetupModeButton2p
                LabelHelpMode1.Text = "Segment Analysis (Positive)"
                ' Segment mode sums the pixels within a band, rather than building a row-by-row
                ' profile as in the lane cases above.
                LabelHelpMode2.Text = "Select this mode to sum all of the pixel intensities within a band and perform a band analysis on one or more bands. " &
                        "The pixel intensities can be corrected for background by using one of several background correction methods within the software. " &
                        "The pixel sums (with any background corrections) are then calculated for each band." &
                        vbCrLf & vbCrLf &
                        "When the calculations for all the bands have been completed, the digitized band values and parameters are displayed in a " &
                        "spreadsheet format adjacent to the gel image. The digitized gel data can be exported into a spreadsheet or other data analysis software."
                LabelHelpMode3.Text = "Positive Mode" &
                        vbCrLf & vbCrLf &
                        "The Positive mode should be used for images where the gel bands are dark and the background is light."

            Case "HelpModeB4"
                PictureBoxHelpMode.Image = My.Resources.gelSetupModeButton2n
                LabelHelpMode1.Text = "Segment Analysis (Negative)"
                LabelHelpMode2.Text = "Select this mode to sum all of the pixel intensities within a band and perform a band analysis on one or more bands. " &
                        "The pixel intensities can be corrected for background by using one of several background correction methods within the software. " &
                        "The pixel sums (with any background corrections) are then calculated for each band." &
                        vbCrLf & vbCrLf &
                        "When the calculations for all the bands have been completed, the digitized band values and parameters are displayed in a " &
                        "spreadsheet format adjacent to the gel image. The digitized gel data can be exported into a spreadsheet or other data analysis software."
                LabelHelpMode3.Text = "Negative Mode" &
                        vbCrLf & vbCrLf &
                        "The Negative mode should be used for images where the gel bands are light and the background is dark."

            Case "HelpModeB5"
                PictureBoxHelpMode.Image = My.Resources.gelSetupModeButton3p
                LabelHelpMode1.Text = "Dot Blot Analysis (Positive)"
                ' Dot blot text describes circular or elliptical regions, and its results table
                ' sits below the image rather than beside it.
                LabelHelpMode2.Text = "Select this mode to sum all of the pixel intensities within a circular/elliptical blot region and perform an analysis " &
                        "on one or more blots in a dot blot array. " &
                        "The pixel intensities can be corrected for background by using one of several background correction methods within the software. " &
                        "The pixel sums (with any background corrections) are then calculated for each blot." &
                        vbCrLf & vbCrLf &
                        "When the calculations for all the blots have been completed, the digitized blot values and parameters are displayed in a " &
                        "spreadsheet format below the dot blot image. The digitized dot blot data can be exported into a spreadsheet or other data analysis software."
                LabelHelpMode3.Text = "Positive Mode" &
                        vbCrLf & vbCrLf &
                        "The Positive mode should be used for images where the gel bands are dark and the background is light."

            Case "HelpModeB6"
                PictureBoxHelpMode.Image = My.Resources.gelSetupModeButton3n
                LabelHelpMode1.Text = "Dot Blot Analysis (Negative)"
                LabelHelpMode2.Text = "Select this mode to sum all of the pixel intensities within a circular/elliptical blot region and perform an analysis " &
                        "on one or more blots in a dot blot array. " &
                        "The pixel intensities can be corrected for background by using one of several background correction methods within the software. " &
                        "The pixel sums (with any background corrections) are then calculated for each blot." &
                        vbCrLf & vbCrLf &
                        "When the calculations for all the blots have been completed, the digitized blot values and parameters are displayed in a " &
                        "spreadsheet format below the dot blot image. The digitized dot blot data can be exported into a spreadsheet or other data analysis software."
                LabelHelpMode3.Text = "Negative Mode" &
                        vbCrLf & vbCrLf &
                        "The Negative mode should be used for images where the gel bands are light and the background is dark."

            ' Reached only when cHelpPage holds something other than the six B1 to B6 keys at the
            ' time this routine runs.
            Case Else
                Me.Close()
        End Select

        ' The panel is made visible after the Select, so it appears with its image and labels
        ' already set for the chosen mode.
        PanelHelpMode.Visible = True

        ' Exit Sub stops normal flow from running on into the error handler below.
        Exit Sub

        '####################################################################################################################################################################
L0:     cLocation = "formGelHelp: ShowGelHelpMode"
        ' Any runtime error after On Error GoTo jumps to L0. The routine name is stored in
        ' cLocation just before GeneralErrorHandler is called, and the panel is not made visible
        ' on that path.
        Call GeneralErrorHandler()
    End Sub

End Class
