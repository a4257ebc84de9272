' Starts a gel analysis session when the form is first shown: it hides the main form, loads the
' gel image, turns away line-art or low-color images, then runs the setup pages in turn (mode,
' options, and in one demo case a passcode page), closing the form whenever the cancel flag comes
' back as 1. Choices made on those pages reach this code through shared variables (scan mode,
' negative flag, sequence mode, line type, color mode), which then pick the mode picture, title,
' tooltips, toolbar controls and line style. SetGelFormTitle and SetToolbarControlValues read the
' progress flag (0, 10, 20, 30) to decide which stage's text and buttons apply, so they must run
' after the modes and flag are set.
Option Strict Off
Option Explicit On
Imports System.Drawing.Drawing2D


Partial Public Class formGel
    Inherits System.Windows.Forms.Form

#Region "Form Handlers --- Form Load, Initialize, Resize and Close Form"

    'Form Shown  
    Private Sub formGel_Shown(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles Me.Shown
        ' Any runtime error skips the remaining steps and jumps to the handler at the end, which
        ' records this handler's name in cLocation before calling the general error routine.
        On Error GoTo ErrorHandler

        formMain.MyDelay(100)
        Dim MyCenterX As Integer
        Dim TempH As Integer = 0
        ' Progress flag 0 is the box-drawing stage; SetToolbarControlValues, SetGelFormTitle and
        ' ImagemanGelMain_Click all test for 0, so this reset makes them treat the form as freshly
        ' opened.
        iGelProgressFlag = 0 'Initialize gel progress flag

        formMain.Visible = False

        PanelGelToolsDraw.Visible = True
        'Return the column width to its previous width value
        GridGelSetup.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        ' Both grids go back to Fill so their columns share the grid width again.
        GridGelResults.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

        ' The menu is switched off before the image loads.
        GelMenuOff() 'Turn the Gel Menu Off (initialization -Load - Model)
        IMLoadImageGel() 'Load gel image

        'If they press cancel in IMLoadImageGel then exit
        iLocalExit = iCancelFlag
        ' A cancel flag of 1 closes the gel form and stops the sequence; the same check follows
        ' each dialog below, and iLocalExit keeps a copy of the flag each time.
        If iCancelFlag = 1 Then
            CloseFormGel()
            Exit Sub
        End If


        'If the original image is Black and White or Low (16) Color then exit
        If iGelImageColorMode = 0 Or iGelImageColorMode = 1 Then
            ' Color modes 0 and 1 are the line-art and low-color cases; LTrim turns the current
            ' image's bit depth into text for the message.
            cMessage = "The current image is a Black and White (Line Art) or Low Color image (" & _
                LTrim(ImagemanGelMain.Images.CurrentImage.BitDepth) & "-bit)." & _
                vbCrLf & vbCrLf & _
                "This image cannot be analyzed. The original image must be saved as a Grayscale or Color image."
            MessageBox.Show(cMessage, "Black and White (Low Color) Alert", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CloseFormGel()
            Exit Sub
        End If

        ' Both names must be non-empty for the comparison; if either is empty, bLoadPrevSegs keeps
        ' whatever value it already had.
        If cImageNameGel <> "" And cTempImageNameGel <> "" Then
            If cImageNameGel = cTempImageNameGel Then
                bLoadPrevSegs = True
            Else
                bLoadPrevSegs = False
            End If
        End If

        ' Copied only after the comparison, so the next showing compares against this image.
        cTempImageNameGel = cImageNameGel 'Set the temp image name so it won't be loaded again

        ' The negative-image question is asked only in digitizing mode "G".
        If cDigMode = "G" Then TestNegative() 'Ask if the image is negative or not

        Me.Text = "UN-SCAN-IT gel - Gel Analysis | " & cImageNameGelShort

        'If demo image then require a passcode 
        If cDigMode = "G" And Not bDemo Then
            ' Outside demo mode, 0 means none of the three named demo files; the exact short file
            ' name selects 1, 2 or 3, and in demo mode this handler leaves the value as it was.
            iGelDemoImage = 0
            If cImageNameGelShort = "Demo-gel-lanes.tif" Then iGelDemoImage = 1
            If cImageNameGelShort = "Demo-gel-segments.jpg" Then iGelDemoImage = 2
            If cImageNameGelShort = "Demo-gel-dotblot.jpg" Then iGelDemoImage = 3
            If iBypass = 0 Then
                ' Sample values are assigned only when the setup pages are not bypassed.
                Call formGelSetup.AssignDemoSampleValues()
            End If
        End If

        '----------------------------------------Gel Set up---------------------------------------
        If iBypass = 0 Then
            'Add delay so screen can refresh - without the delay some toolbar buttons may remain grey
            formMain.MyDelay(100)
            ' cSetupPage tells formGelSetup which page to show; the panel takes the size of its
            ' background picture, and the form's outer size is that panel size plus the border and
            ' title-bar difference (Width minus ClientSize.Width), e.g. a 500-pixel panel in a
            ' form 16 pixels wider than its client area gives 516.
            cSetupPage = "GelSetupMode"
            formGelSetup.PanelGelSetupMode.Size = formGelSetup.PictureBoxGelSetupMode.BackgroundImage.Size
            formGelSetup.Width = formGelSetup.PanelGelSetupMode.Width + (formGelSetup.Width - formGelSetup.ClientSize.Width)
            formGelSetup.Height = formGelSetup.PanelGelSetupMode.Height + (formGelSetup.Height - formGelSetup.ClientSize.Height)
            ' ShowDialog blocks until the page closes; disposing afterwards means the next use of
            ' the default formGelSetup instance gets a new form.
            formGelSetup.ShowDialog()
            formGelSetup.Dispose()
            ' Lets pending repaints run before the cancel check.
            System.Windows.Forms.Application.DoEvents()
            iLocalExit = iCancelFlag
            If iCancelFlag = 1 Then
                CloseFormGel()
                Exit Sub
            End If

            'lane, segment or array
            If iGelScanMode = 1 Then
                cGelModeText1 = "Lane"
                cGelModeText2 = "Lanes"
                cGelModeText3 = "Lane"
                cGelModeText4 = "Lanes"
            End If
            If iGelScanMode = 2 Then
                cGelModeText1 = "Segment"
                cGelModeText2 = "Segments"
                cGelModeText3 = "Segment"
                cGelModeText4 = "Segments"
            End If
            If iGelScanMode = 3 Then
                cGelModeText1 = "Segment"
                cGelModeText2 = "Segments"
                cGelModeText3 = "Dot Blot"
                cGelModeText4 = "Dot Blot Segments"
            End If

            '-----------------------------------------------------------------------------------------------
            MyCenterX = (ScreenX / 2) - (590 / 2)
            ' Centers a 590-pixel-wide window horizontally and places it 25 pixels from the top,
            ' e.g. ScreenX 1920 gives 960 − 295 = 665; this positions the gel form itself.
            Me.SetDesktopLocation(MyCenterX, 25)

            ' Client height of the options page: 456 for lanes, 396 for segments and dot blots;
            ' any other mode leaves it at 0.
            Select Case iGelScanMode
                Case 1
                    TempH = 456
                Case 2, 3
                    TempH = 396
            End Select
            ' The grid's corner header names the item type, e.g. "Lane" in lane mode.
            GridGelSetup.TopLeftHeaderCell.Value = cGelModeText1
            GridGelSetup.TopLeftHeaderCell.ToolTipText = cGelModeText1


            ' Options page with a fixed 590-pixel client width and the mode-dependent height.
            cSetupPage = "GelSetupOptions"
            formGelSetup.Width = 590 + (formGelSetup.Width - formGelSetup.ClientSize.Width)
            formGelSetup.Height = TempH + (formGelSetup.Height - formGelSetup.ClientSize.Height)
            formGelSetup.ShowDialog()
            formGelSetup.Dispose()
            System.Windows.Forms.Application.DoEvents() 'Refresh screen
            'If canceled exit
            iLocalExit = iCancelFlag
            If iCancelFlag = 1 Then
                CloseFormGel()
                Exit Sub
            End If

            'line type
            If iGelLineType = 1 Then ShapeLineType = Drawing2D.DashStyle.Solid
            ' Line types 1 to 3 map to solid, dashed and dotted box outlines; any other value
            ' leaves ShapeLineType unchanged.
            If iGelLineType = 2 Then ShapeLineType = Drawing2D.DashStyle.Dash
            If iGelLineType = 3 Then ShapeLineType = Drawing2D.DashStyle.Dot

            'If a demo then set the scanner values
            If bDemo And cDigMode = "G" And iGelDemoImage = 0 Then
                ' IMDemoCodeRandom sets iDemoRandom, and −999 is treated here as an invalid sample
                ' image.
                IMDemoCodeRandom()
                If iDemoRandom = -999 Then
                    MessageBox.Show("This sample image is not a valid image." & vbCrLf & vbCrLf & "Please contact customer service if this error persists.", "Sample Image", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    CloseFormGel()
                    Exit Sub
                Else
                    ' The passcode page is shown on formXYSetup, sized the same way as the setup
                    ' pages.
                    cSetupPage = "GelDemoPasscode"
                    formXYSetup.PanelDemoPasscode.Size = formXYSetup.PictureBoxDemoPasscode.BackgroundImage.Size
                    formXYSetup.Width = formXYSetup.PanelDemoPasscode.Width + (formXYSetup.Width - formXYSetup.ClientSize.Width)
                    formXYSetup.Height = formXYSetup.PanelDemoPasscode.Height + (formXYSetup.Height - formXYSetup.ClientSize.Height)
                    formXYSetup.ShowDialog()
                    formXYSetup.Dispose()
                    System.Windows.Forms.Application.DoEvents()
                    'If canceled exit
                    iLocalExit = iCancelFlag
                    If iCancelFlag = 1 Then
                        CloseFormGel()
                        Exit Sub
                    End If
                End If
            End If
        End If
        '--------------------------------------------------------------------------------------------

        'Gel Lane Files - Saved on screen
        If iGelScanMode = 1 And iGelNegative = 1 Then
            ' Lane mode picks its picture from negative flag and sequence mode; segment and
            ' dot-blot modes from the negative flag alone; unlisted combinations keep the existing
            ' picture.
            If iGelSequenceMode = 1 Then 'sequence
                Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode1p
            End If
            If iGelSequenceMode = 2 Then 'acgt
                Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode1pacgt
            End If
        End If
        If iGelScanMode = 1 And iGelNegative = 2 Then
            If iGelSequenceMode = 1 Then 'sequence
                Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode1n
            End If
            If iGelSequenceMode = 2 Then 'acgt
                Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode1nacgt
            End If
        End If
        If iGelScanMode = 2 And iGelNegative = 1 Then
            Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode2p
        End If
        If iGelScanMode = 2 And iGelNegative = 2 Then
            Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode2n
        End If

        If iGelScanMode = 3 And iGelNegative = 1 Then
            Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode3p
        End If
        If iGelScanMode = 3 And iGelNegative = 2 Then
            Me.PictureBoxGelMode.BackgroundImage = My.Resources.gelMode3n
        End If

        'Set the Form Title
        Call SetGelFormTitle()

        'Now it is safe to flatten the image it it was a colored
        'image and they chose to convert it to grayscale
        If bConvertToGrayFlag = True Then
            ' Forcing both color modes to 2 makes the next check run the conversion and gives
            ' SetToolTips its grayscale wording.
            iGelImageColorModeTemp = 2
            iGelColorMode = 2
        End If

        'If color and they choose to convert to grayscale then here
        If cDigMode = "G" And cImageNameGel <> "" And iGelImageColorModeTemp > 0 Then
            ' Bit-depth conversion needs digitizing mode "G", a loaded image name and a positive
            ' temporary color mode.
            IMConvertBitDepth()
        End If

        ' Centers the view on the image middle before moving the crosshair there, e.g. a 1000 ×
        ' 800 image gives 500, 400.
        imVX = iImageWidth / 2 'align screen for drawing boxes
        imVY = iImageHeight / 2
        IMMoveWithCrosshair()

        'Set the toolstrip control values
        SetToolbarControlValues()

        'Check for any menu options that need to be checked
        GelMenuCheck()

        'If a gel demo image then load the previous segments
        'If this is a lane analysis gel then calculate the lane
        'positions based on the demo passcode
        If iGelDemoImage >= 1 And iGelDemoImage <= 3 Then
            ' Previous demo segments are shown only for the three demo files and only when setup
            ' was bypassed.
            If iBypass > 0 Then
                Call DSShowMeAll()
            End If
        End If

        DrawDirectionalArrow() 'draw the main image directional arrow

        ' Marks the form as fully shown for other handlers that check this flag.
        iFormGelShown = 1 'set the form shown flag

        ' The window state and size are kept as reference values for later comparisons.
        iTestWindowStateRef = Me.WindowState

        SetToolTips()

        iResizeWidth = Me.Width
        iResizeHeight = Me.Height

        'show the toolbar labels
        LabelGelMessageMain.Visible = True
        LabelGelCrosshairCoor.Visible = True
        LabelGelCrosshairColor.Visible = True

        'View the image in Full Screen
        If iGelViewType = 1 Then Call mnuGelView1_Click(sender, e)
        'Return to Normal view after full screen
        If iGelViewType = -1 Then Call mnuGelView0_Click(sender, e)

        'Initialize the analyze button
        Me.ButtonGelAnalyze.Text = "Analyze"
        ' The analyze button starts each session labelled "Analyze".
        Me.ButtonGelAnalyze.Visible = True

        ' Built from cGelModeText3, so lane mode reads "Draw Lane Boxes of Interest..." and
        ' dot-blot mode "Draw Dot Blot Boxes of Interest...".
        cGelDrawSegBoxMessage = "Draw " & cGelModeText3 & " Boxes of Interest..." & vbCrLf & _
            "(After all " & cGelModeText3 & " Boxes have been drawn select the Analyze Button)"

        'Enable Timer
        TimerHighlight.Enabled = True

        'Display tutorial window
        If bDemo Or (iGelDemoImage >= 1 And iGelDemoImage <= 3) Then
            ' The tutorial uses formFloating as a window owned by this form; focus is then handed
            ' back to the gel form so drawing can start at once.
            bTutorialFlag = True
            formTutorial = formFloating
            formTutorial.Text = "Demo Gel Tutorial"
            formTutorial.Show(Me)
            DSSetFormTutorialLocation()
            formFloating.ShowTutorialMessageGel("GelMainMessage")
            Me.Focus()
        End If

        ' Runs on every path that reaches this point, demo image or not.
        DSDigSet() 'demo segments are set so load them

        ' Keeps normal flow out of the error handler below.
        Exit Sub
ErrorHandler:
        cLocation = "formGel: formGel_Shown"
        Call GeneralErrorHandler()
    End Sub

    ''' <summary>
    ''' Tooltip wording follows the color mode: 2 is grayscale and 3 is color; any other value
    ''' leaves the earlier coordinate tooltip.
    ''' </summary>
    Private Sub SetToolTips()
        If iGelColorMode = 2 Then Me.ToolTipGel.SetToolTip(Me.LabelGelCrosshairCoor, "Crosshair Location and Pixel Grayscale Value")
        If iGelColorMode = 3 Then Me.ToolTipGel.SetToolTip(Me.LabelGelCrosshairCoor, "Crosshair Location and Pixel Color Value")
        Me.ToolTipGel.SetToolTip(Me.ImagemanGelMain, "Use this crosshair magnification for precise alignment")
    End Sub

    ''' <summary>
    ''' Syncs the toolbar with shared state for the current stage: draw-method controls in the
    ''' drawing stage (0), result buttons in the results stage (30), and the distance unit at every
    ''' stage.
    ''' </summary>
    Private Sub SetToolbarControlValues()

        'Set the toolstrip control values (draw method)
        If iGelProgressFlag = 0 Then
            'draw method
            If iGelDrawMethod = 1 Then
                ' Standard drawing hides all clone controls; clone drawing shows the source and
                ' horizontal controls, adding the vertical ones only for segments and dot blots,
                ' and in lane mode leaves the vertical controls as they were.
                Me.RadioButtonDrawStandard.Checked = True
                Me.LabelCloneFrom.Visible = False
                Me.NumericUpDownCloneFrom.Visible = False
                Me.LabelNumericUpDownCloneFrom.Visible = False
                Me.LabelCloneHoriz.Visible = False
                Me.NumericUpDownCloneHoriz.Visible = False
                Me.LabelCloneVert.Visible = False
                Me.NumericUpDownCloneVert.Visible = False
            End If
            If iGelDrawMethod = 2 Then
                Me.RadioButtonDrawClone.Checked = True
                Me.LabelCloneFrom.Visible = True
                Me.NumericUpDownCloneFrom.Visible = True
                Me.LabelNumericUpDownCloneFrom.Visible = True
                Me.LabelCloneHoriz.Visible = True
                Me.NumericUpDownCloneHoriz.Visible = True
                If iGelScanMode = 1 Then
                    ' Each NumericUpDown value must lie within that control's Minimum and Maximum,
                    ' or setting Value throws.
                    Me.NumericUpDownCloneHoriz.Value = iGelCloneLaneHoriz
                End If
                If iGelScanMode = 2 Then
                    Me.LabelCloneVert.Visible = True
                    Me.NumericUpDownCloneVert.Visible = True
                    Me.NumericUpDownCloneHoriz.Value = iGelCloneSegHoriz
                    Me.NumericUpDownCloneVert.Value = iGelCloneSegVert
                End If
                If iGelScanMode = 3 Then
                    Me.LabelCloneVert.Visible = True
                    Me.NumericUpDownCloneVert.Visible = True
                    Me.NumericUpDownCloneHoriz.Value = iGelCloneDotHoriz
                    Me.NumericUpDownCloneVert.Value = iGelCloneDotVert
                End If
            End If
        End If

        If iGelProgressFlag = 30 Then 'results
            ' Calibration flag 0 is the ordinary results view: plain button images and every
            ' result button visible.
            If iGelCalibrationCurveFlag = 0 Then
                Me.ButtonResultsConcent.Image = My.Resources.btnGelResultsConcent
                Me.ButtonResultsMW.Image = My.Resources.btnGelResultsMW
                Me.ButtonResultsSaveClip.Visible = True
                Me.ButtonResultsSaveFile.Visible = True
                Me.ButtonResultsExpand.Visible = True
                Me.ButtonResultsNormalize.Visible = True
                Me.ButtonResultsConcent.Visible = True
                Me.ButtonResultsMW.Visible = True
                Me.ButtonResultsBack.Visible = True
                Me.ButtonResultsHelp.Visible = True
            End If
            ' The normalize button image shows whether normalizing is on.
            If bNormalizeFlag = False Then
                Me.ButtonResultsNormalize.Image = My.Resources.btnGelResultsNormalize
            Else
                Me.ButtonResultsNormalize.Image = My.Resources.btnGelResultsNormalize2
            End If

            ' Flags 1 and 2 are calibration-curve states: 1 keeps only the highlighted
            ' concentration button and 2 only the highlighted MW button, and both hide save,
            ' expand, normalize, back and help.
            If iGelCalibrationCurveFlag = 1 Or iGelCalibrationCurveFlag = 2 Then
                If iGelCalibrationCurveFlag = 1 Then
                    Me.ButtonResultsConcent.Image = My.Resources.btnGelResultsConcent2
                    Me.ButtonResultsMW.Visible = False
                End If
                If iGelCalibrationCurveFlag = 2 Then
                    Me.ButtonResultsMW.Image = My.Resources.btnGelResultsMW2
                    Me.ButtonResultsConcent.Visible = False
                End If
                Me.ButtonResultsSaveClip.Visible = False
                Me.ButtonResultsSaveFile.Visible = False
                Me.ButtonResultsExpand.Visible = False
                Me.ButtonResultsNormalize.Visible = False
                Me.ButtonResultsBack.Visible = False
                Me.ButtonResultsHelp.Visible = False
            End If
        End If

        'set the distance unit
        Me.ComboBoxDistanceUnit.SelectedIndex = iGelDistanceUnit - 1

    End Sub

    ''' <summary>
    ''' Builds the window title from scan mode, negative flag, sequence mode, image name and stage,
    ''' keeping it within 100 characters where possible.
    ''' </summary>
    Private Sub SetGelFormTitle()
        Dim cGelType As String = ""
        Dim cGelModePart As String = ""

        If iGelScanMode = 1 And iGelNegative = 1 Then
            If iGelSequenceMode = 1 Then cGelType = "Lane Analysis (Positive)" 'sequence
            If iGelSequenceMode = 2 Then cGelType = "Lane Analysis - ACGT (Positive)" 'acgt
        End If
        If iGelScanMode = 1 And iGelNegative = 2 Then
            If iGelSequenceMode = 1 Then cGelType = "Lane Analysis (Negative)"  'sequence
            If iGelSequenceMode = 2 Then cGelType = "Lane Analysis - ACGT (Negative)"  'acgt
        End If
        If iGelScanMode = 2 And iGelNegative = 1 Then
            cGelType = "Segment Analysis (Positive)"
        End If
        If iGelScanMode = 2 And iGelNegative = 2 Then
            cGelType = "Segment Analysis (Negative)"
        End If
        If iGelScanMode = 3 And iGelNegative = 1 Then
            cGelType = "Dot Blot Analysis (Positive)"
        End If
        If iGelScanMode = 3 And iGelNegative = 2 Then
            cGelType = "Dot Blot Analysis (Negative)"
        End If

        'Set the tooltip for the mode picturebox
        If iGelProgressFlag = 0 Then
            ' Only in the drawing stage does the mode picture get shown and its tooltip set; other
            ' progress values leave it as it is.
            Me.PictureBoxGelMode.Visible = True
            Me.ToolTipGel.SetToolTip(Me.PictureBoxGelMode, "Mode: " & cGelType)
            cGelModePart = "Draw " & cGelModeText4
        End If

        ' Stages 10, 20 and 30 get their own suffix; any unlisted progress value leaves the stage
        ' part empty.
        If iGelProgressFlag = 10 Then cGelModePart = "Digitizing " & cGelModeText4
        If iGelProgressFlag = 20 Then cGelModePart = "Density Profile"
        If iGelProgressFlag = 30 Then cGelModePart = cGelModeText3 & " Results"

        ' Full title first: with "Segment Analysis (Positive)" (27 characters) and "Draw Segments"
        ' (13), the fixed parts total 17 + 27 + 3 + 3 + 13 = 63, so image names up to 37
        ' characters fit.
        If (Len("UN-SCAN-IT gel - ") + _
             Len(cGelType) + _
             Len(" | ") + _
             Len(cImageNameGelShort) + _
             Len(" | ") + _
             Len(cGelModePart)) <= 100 Then
            Me.Text = "UN-SCAN-IT gel - " & cGelType & " | " & cImageNameGelShort & " | " & cGelModePart
        Else
            ' Otherwise the analysis type is dropped (leaving room for a 67-character name in the
            ' example above); failing that, the image name is dropped, and that last form is not
            ' length-checked.
            If (Len("UN-SCAN-IT gel | ") + _
                Len(cImageNameGelShort) + _
                Len(" | ") + _
                Len(cGelModePart)) <= 100 Then
                Me.Text = "UN-SCAN-IT gel | " & cImageNameGelShort & " | " & cGelModePart
            Else
                Me.Text = "UN-SCAN-IT gel - " & cGelType & " | " & cGelModePart
            End If
        End If
    End Sub

    Private Sub ImagemanGelMain_Click(ByVal sender As Object, _
                                      ByVal e As System.EventArgs) Handles ImagemanGelMain.Click
        ' The guidance appears only in the drawing stage and not while the wait cursor shows, so
        ' clicks made during busy work are ignored.
        If iGelProgressFlag = 0 And Me.Cursor <> Cursors.WaitCursor Then
            MessageBox.Show("This is a crosshair magnification window and is used to display precise crosshair movements and alignment when drawing " & _
                            cGelModeText1 & " Boxes." & vbCrLf & vbCrLf & _
                            cGelModeText1 & " Boxes should be drawn on the Main Image. Select the Help (?) Button for more information on drawing " & cGelModeText4 & ".", "Crosshair Magnification", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

End Class
