' Fills and manages a help window: the help menu's visibility and captions depend on a progress
' flag and four mode strings, and a demo panel is filled from a page key. ShowGelHelpDemo reads
' cHelpPage to choose an image and three label texts, then reveals PanelHelpMode. All three close
' buttons route to one click handler that closes the form. AdjustFontsDpi and the demo routine
' divide font sizes by sSystemDpiRatio to offset screen scaling. Each routine with an On Error
' label sets cLocation before calling GeneralErrorHandler, which reports Err in a Retry/Cancel box
' and closes the form on Cancel.
Partial Public Class formGelHelp
    Inherits System.Windows.Forms.Form

    '==========================================================================================================================
    '
    '   SUBROUTINE:     ShowGelGeneralMenus
    '   PURPOSE:        This procedure shows all the general menus (screen specific)
    '
    '==========================================================================================================================
    Private Sub ShowGelGeneralMenus()

        ' Any runtime error jumps to ErrorHandler below, which records this routine's name so the
        ' shared handler can report where the error happened.
        On Error GoTo ErrorHandler

        ' The flag value picks which help items to hide: 0 or 10 hides the density-profile and
        ' results items, 20 hides the segment, options and results items, and 30 hides the segment
        ' and density-profile items. Only Visible = False is ever set here, so items not listed
        ' for a flag keep their current visibility, and any other flag value hides nothing.
        If iGelProgressFlag = 0 Or iGelProgressFlag = 10 Then
            mnuHelpGelDensityProfileHelp.Visible = False
            mnuHelpGelResultsHelp.Visible = False
        End If
        If iGelProgressFlag = 20 Then
            mnuHelpGelSegmentHelp.Visible = False
            mnuHelpGelOptionsHelp.Visible = False
            mnuHelpGelResultsHelp.Visible = False
        End If
        If iGelProgressFlag = 30 Then
            mnuHelpGelSegmentHelp.Visible = False
            mnuHelpGelDensityProfileHelp.Visible = False
        End If

        ' Captions are rebuilt from the cGelModeText strings on every call, so the menu wording
        ' follows whatever those strings hold at that moment. An ampersand makes the following
        ' letter the keyboard access key, e.g. "&Drawing " underlines the D.
        mnuHelpGelSegmentHelp.Text = cGelModeText3 & " &Help"
        mnuHelpGelSegmentShapes.Text = cGelModeText3 & " Sha&pes"
        mnuHelpGelDrawingSegments.Text = "&Drawing " & cGelModeText4
        mnuHelpGelHighlightingSegments.Text = "&Highlighting " & cGelModeText4
        mnuHelpGelChangingSegmentCoordinates.Text = "Cha&nging " & cGelModeText3 & " Coordinates"
        mnuHelpGelCopyingSegments.Text = "C&opying " & cGelModeText4
        mnuHelpGelDeletingSegments.Text = "D&eleting " & cGelModeText4
        mnuHelpGelAligningSegments.Text = "&Aligning " & cGelModeText4
        ' The saving, loading, current-item, label and drawing-setting captions use cGelModeText1,
        ' and the all-item commands further down use cGelModeText2. The editing captions above use
        ' cGelModeText3 and cGelModeText4.
        mnuHelpGelSavingSegmentPositions.Text = "&Saving " & cGelModeText1 & " Positions"
        mnuHelpGelLoadingSegmentPositions.Text = "&Loading " & cGelModeText1 & " Positions"
        mnuHelpGelCopyCurrentSegments.Text = "&Copy Current " & cGelModeText1
        mnuHelpGelDeleteCurrentSegments.Text = "&Delete Current " & cGelModeText1
        mnuHelpGelDeleteAllSegments.Text = "Dele&te All " & cGelModeText2
        mnuHelpGelSlideAllSegments.Text = "Slid&e All " & cGelModeText2
        mnuHelpGelAlignSegments.Text = "&Align " & cGelModeText2
        mnuHelpGelDrawingMethod.Text = cGelModeText1 & " Drawing Method"
        mnuHelpGelSegmentCloneDrawingSettings.Text = cGelModeText1 & " Clo&ne Drawing Settings"
        mnuHelpGelSegmentLabelPositions.Text = cGelModeText1 & " Label &Positions"
        mnuHelpGelHideShowSegmentLabels.Text = "&Hide/Show " & cGelModeText1 & " Labels"
        mnuHelpGelSaveSegmentPositions.Text = "Sa&ve " & cGelModeText1 & " Positions"
        mnuHelpGelLoadSegmentPositions.Text = "&Load " & cGelModeText1 & " Positions"

        ' Leaving here keeps normal flow from falling into the error block.
        Exit Sub

ErrorHandler:
        ' cLocation must be set before the call, because GeneralErrorHandler uses it both in the
        ' message text and as the box caption.
        cLocation = "formGelHelp: ShowGelGeneralMenus"
        GeneralErrorHandler()

    End Sub

    '==========================================================================================================================
    '
    '   SUBROUTINE:     ShowGelHelpDemo
    '   PURPOSE:        This procedure shows the demo window on the GelHelp form
    '
    '==========================================================================================================================
    Private Sub ShowGelHelpDemo()

        On Error GoTo ErrorHandler

        ' Pointing both CancelButton and AcceptButton at ButtonHelpMode means Enter and Esc both
        ' press it. Its Click goes to ButtonHelp_Click, which closes the form.
        CancelButton = ButtonHelpMode
        AcceptButton = ButtonHelpMode
        Me.Text = "Sample Gel Images - Help"
        ' Top-left alignment suits the multi-line image-info text. The label then gets a fresh
        ' 9-point font before scaling, so the result is always 9 divided by the ratio, e.g. 9 /
        ' 1.25 = 7.2 points, even if AdjustFontsDpi has already shrunk this label.
        LabelHelpMode3.TextAlign = ContentAlignment.TopLeft
        LabelHelpMode3.Font = New Drawing.Font("Microsoft Sans Serif", 9, FontStyle.Regular)
        ' At a ratio of exactly 1 no division is needed, and the 9-point size stands.
        If sSystemDpiRatio <> 1 Then
            LabelHelpMode3.Font = New Drawing.Font(LabelHelpMode3.Font.Name, LabelHelpMode3.Font.Size / sSystemDpiRatio, LabelHelpMode3.Font.Style)
        End If

        ' cHelpPage selects one of four demo pages. Each page sets the picture from embedded
        ' resources plus a title, a description and an image-info block.
        Select Case cHelpPage
            Case "HelpDemoB1"               'Demo images: Gel B1
                PictureBoxHelpMode.Image = My.Resources.gelDemoSetupButton1
                LabelHelpMode1.Text = "Lane Analysis"
                LabelHelpMode2.Text = "Select this sample image to demonstrate the density profile and band analysis features for one or more vertical gel lanes or gel sequences. Each lane can contain either a single band or multiple bands. For each lane, the software sums all of the pixel intensities in each horizontal row of the lane, and these summed values for each row represent an (x,y) value in the density profile for that lane." & vbCrLf & vbCrLf & _
                                      "The software then automatically finds the peaks in that density profile that correspond to each band. Additional peaks can be added or deleted from the density profile, and the background lines can be dragged and adjusted. The pixel sums (above the background level) are then calculated for each band." & vbCrLf & vbCrLf & _
                                      "When the band calculations for all the lanes have been completed, the digitized band values and parameters are displayed in a spreadsheet format adjacent to the gel image. The digitized gel data can be exported into a spreadsheet or other data analysis software."
                ' The info block is built from separate lines joined by vbCrLf, with leading
                ' spaces to indent the details under the heading.
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                                      "  TIF File" & vbCrLf & _
                                      "  Grayscale" & vbCrLf & _
                                      "  150 dpi (683 x 559)" & vbCrLf & _
                                      "  Scanned from Photograph"

            Case "HelpDemoB2"               'Demo images: Gel B2
                PictureBoxHelpMode.Image = My.Resources.gelDemoSetupButton2
                LabelHelpMode1.Text = "Segment Analysis"
                LabelHelpMode2.Text = "Select this sample image to sum all of the pixel intensities within a band and perform a band analysis on one or more bands. The pixel intensities can be corrected for background by using one of several background correction methods within the software. The pixel sums (with any background corrections) are then calculated for each band." & vbCrLf & vbCrLf & _
                                      "When the calculations for all the bands have been completed, the digitized band values and parameters are displayed in a spreadsheet format adjacent to the gel image. The digitized gel data can be exported into a spreadsheet or other data analysis software."
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                                      "  JPG File" & vbCrLf & _
                                      "  Grayscale" & vbCrLf & _
                                      "  150 dpi (1155 x 802)" & vbCrLf & _
                                      "  Scanned from Film"

            Case "HelpDemoB3"               'Demo images: Gel B3
                PictureBoxHelpMode.Image = My.Resources.gelDemoSetupButton3
                LabelHelpMode1.Text = "Dot Blot Analysis"
                LabelHelpMode2.Text = "Select this sample image to sum all of the pixel intensities within a circular/elliptical blot region and perform an analysis on one or more blots in a dot blot array. The pixel intensities can be corrected for background by using one of several background correction methods within the software. The pixel sums (with any background corrections) are then calculated for each blot." & vbCrLf & vbCrLf & _
                                      "When the calculations for all the blots have been completed, the digitized blot values and parameters are displayed in a spreadsheet format below the dot blot image. The digitized dot blot data can be exported into a spreadsheet or other data analysis software."
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                                      "  JPG File" & vbCrLf & _
                                      "  Grayscale" & vbCrLf & _
                                      "  300 dpi (529 x 442)" & vbCrLf & _
                                      "  Scanned from Photograph"

            ' Unlike the three sample pages, this page describes analysing the user's own image.
            Case "HelpDemoB4"               'Demo images: Gel Mode
                PictureBoxHelpMode.Image = My.Resources.gelDemoSetupButton4
                LabelHelpMode1.Text = "Your Own Image"
                LabelHelpMode2.Text = "This Demo Program allows you to test analyze your own sample image, in addition to the sample images provided with this Demo program. To analyze your own image, you will need to obtain a free Passcode for your particular sample image (Passcode are unique to each image). The image should be ‘right-side up', with the lanes in a vertical direction." & vbCrLf & vbCrLf & _
                                      "Please do not hesitate to contact us if you have any questions or problems digitizing your own image." & vbCrLf & vbCrLf & _
                                      "Example Imaging Labs, Inc." & vbCrLf & _
                                      "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & _
                                      "E-mail: info@imaginglabs.example"
                LabelHelpMode3.Text = "Image Info:" & vbCrLf & _
                                      "  Standard Image File (TIF, JPG, BMP, GIF, etc.)" & vbCrLf & _
                                      "  B/W | Grayscale | Color" & vbCrLf & _
                                      "  Any dpi or Size " & vbCrLf & _
                                      "  Any Standard Image Source"

            ' An unrecognised page key closes the form.
            Case Else
                Me.Close()
        End Select
        ' The panel is revealed only after its picture and labels have been filled.
        PanelHelpMode.Visible = True

        Exit Sub

ErrorHandler:
        cLocation = "formGelHelp: ShowGelHelpDemo"
        GeneralErrorHandler()

    End Sub

    '==========================================================================================================================
    '
    '   SUBROUTINE:     ButtonHelp_Click
    '
    '   PURPOSE:        This procedure handles the Click event for the Close buttons.
    '
    '==========================================================================================================================
    Private Sub ButtonHelp_Click(sender As System.Object, e As System.EventArgs) Handles ButtonHelpMode.Click, ButtonHelpOptions.Click, ButtonHelpGeneral.Click

        ' This one handler serves the close buttons of the mode, options and general panels, and
        ' each simply closes the form.
        Me.Close()

    End Sub


    '==========================================================================================================================
    '
    '   SUBROUTINE: AdjustFontsDpi
    '   PURPOSE:    This procedure adjusts font size for different screen resolutions
    '
    '==========================================================================================================================
    Private Sub AdjustFontsDpi()

        On Error GoTo ErrorHandler

        ' Each control gets a new font with the same name and style and its current size divided
        ' by the ratio, e.g. a 10-point label at ratio 1.5 becomes about 6.67 points. Because the
        ' current size is read each time, the routine is meant to run once per form. A second run
        ' would shrink the fonts again.
        LabelHelpMode1.Font = New Drawing.Font(LabelHelpMode1.Font.Name, LabelHelpMode1.Font.Size / sSystemDpiRatio, LabelHelpMode1.Font.Style)
        LabelHelpMode2.Font = New Drawing.Font(LabelHelpMode2.Font.Name, LabelHelpMode2.Font.Size / sSystemDpiRatio, LabelHelpMode2.Font.Style)
        LabelHelpMode3.Font = New Drawing.Font(LabelHelpMode3.Font.Name, LabelHelpMode3.Font.Size / sSystemDpiRatio, LabelHelpMode3.Font.Style)
        ' The buttons are scaled along with their panels' labels so text and buttons stay in
        ' proportion.
        ButtonHelpMode.Font = New Drawing.Font(ButtonHelpMode.Font.Name, ButtonHelpMode.Font.Size / sSystemDpiRatio, ButtonHelpMode.Font.Style)
        LabelHelpOptions1.Font = New Drawing.Font(LabelHelpOptions1.Font.Name, LabelHelpOptions1.Font.Size / sSystemDpiRatio, LabelHelpOptions1.Font.Style)
        LabelHelpOptions2.Font = New Drawing.Font(LabelHelpOptions2.Font.Name, LabelHelpOptions2.Font.Size / sSystemDpiRatio, LabelHelpOptions2.Font.Style)
        ButtonHelpOptions.Font = New Drawing.Font(ButtonHelpOptions.Font.Name, ButtonHelpOptions.Font.Size / sSystemDpiRatio, ButtonHelpOptions.Font.Style)
        LabelHelpGeneral1.Font = New Drawing.Font(LabelHelpGeneral1.Font.Name, LabelHelpGeneral1.Font.Size / sSystemDpiRatio, LabelHelpGeneral1.Font.Style)
        LabelHelpGeneral2.Font = New Drawing.Font(LabelHelpGeneral2.Font.Name, LabelHelpGeneral2.Font.Size / sSystemDpiRatio, LabelHelpGeneral2.Font.Style)
        ButtonHelpGeneral.Font = New Drawing.Font(ButtonHelpGeneral.Font.Name, ButtonHelpGeneral.Font.Size / sSystemDpiRatio, ButtonHelpGeneral.Font.Style)

        Exit Sub

ErrorHandler:
        ' The label name is recorded for the error report in the same way as in the other
        ' routines.
        cLocation = "formGelHelp: AdjustFontsDpi"
        GeneralErrorHandler()

    End Sub

    '==========================================================================================================================
    '
    '   SUBROUTINE:     GeneralErrorHandler
    '
    '   PURPOSE:        This procedure handles any unexpected error.
    '==========================================================================================================================
    Private Sub GeneralErrorHandler()

        ' Restores the default pointer before the message box, whatever cursor the failing code
        ' had set.
        Me.Cursor = Cursors.Default
        ' Err still holds the caller's error here, because this routine is entered from an On
        ' Error handler. A zero number means there is nothing to report.
        If Err.Number <> 0 Then
            cMessage = "A general error of type..." & vbCrLf & _
                   "   ' " & Err.Description & "'" & vbCrLf & vbCrLf & _
                   "occurred in module... " & vbCrLf & _
                   "   '" & cLocation & "'" & vbCrLf & vbCrLf & vbCrLf & _
                   "Please contact customer support if this error persists:" & vbCrLf & vbCrLf & _
                   "Example Imaging Labs, Inc." & vbCrLf & _
                   "Tel: 1-555-010-0100 (U.S.A)" & vbCrLf & _
                   "E-mail: info@imaginglabs.example"
            ' The chosen button is stored in iMessageButton. Retry only dismisses the box, and the
            ' calling routine then runs on to its End Sub without repeating the step that failed.
            iMessageButton = MessageBox.Show(cMessage, cLocation, MessageBoxButtons.RetryCancel, MessageBoxIcon.Error)
            ' Clearing Err stops a later check from seeing this same error again.
            Err.Clear()
            ' Only Cancel closes the help form. Retry leaves it open with whatever content was set
            ' before the error.
            If iMessageButton = DialogResult.Cancel Then
                Me.Close()
            End If
        End If

    End Sub
End Class
