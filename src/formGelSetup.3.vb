Partial Public Class formGelSetup
    Inherits System.Windows.Forms.Form

#Region "formGelSetup - Mouse Events"

  ''' <summary>
  ''' Each help spot is a 16 by 16 pixel square, because both ends of every range are inclusive (182
  ''' to 197). The squares sit in three columns at two heights, 121 and 302. Moving or rescaling the
  ''' picture in PictureBoxGelSetupMode breaks this mapping.
  ''' </summary>
  Private Sub PictureBoxGelSetupMode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxGelSetupMode.MouseDown

    ' Any runtime error jumps to PROC_ERR, which records cLocation and calls GeneralErrorHandler.
    ' The Exit Sub before the label keeps the normal path from falling into it.
    On Error GoTo PROC_ERR

    'Neg Mode Options
    cHelpPage = ""

    'Row 1
    If e.X >= 182 And e.X <= 197 And e.Y >= 121 And e.Y <= 136 Then cHelpPage = "HelpModeB1"
    If e.X >= 182 And e.X <= 197 And e.Y >= 302 And e.Y <= 317 Then cHelpPage = "HelpModeB2"

    'Row 2
    If e.X >= 415 And e.X <= 430 And e.Y >= 121 And e.Y <= 136 Then cHelpPage = "HelpModeB3"
    If e.X >= 415 And e.X <= 430 And e.Y >= 302 And e.Y <= 317 Then cHelpPage = "HelpModeB4"

    'Row 3
    If e.X >= 650 And e.X <= 665 And e.Y >= 121 And e.Y <= 136 Then cHelpPage = "HelpModeB5"
    If e.X >= 650 And e.X <= 665 And e.Y >= 302 And e.Y <= 317 Then cHelpPage = "HelpModeB6"

    ' A click outside every square leaves cHelpPage empty, so nothing opens.
    If cHelpPage <> "" Then
      formGelHelp.PanelHelpMode.Width = 496
      formGelHelp.PanelHelpMode.Height = 400
      ' The help form's outer size is the panel size plus the border and title bar, taken as Width
      ' minus ClientSize.Width. For example, with a 16 pixel frame the form becomes 512 wide, so
      ' the 496 by 400 panel fills the client area exactly.
      formGelHelp.Width = formGelHelp.PanelHelpMode.Width + (formGelHelp.Width - formGelHelp.ClientSize.Width)
      formGelHelp.Height = formGelHelp.PanelHelpMode.Height + (formGelHelp.Height - formGelHelp.ClientSize.Height)
      formGelHelp.PanelHelpMode.Left = 0
      formGelHelp.PanelHelpMode.Top = 0
      formGelHelp.ShowDialog()
      ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here after
      ' the user dismisses it.
      formGelHelp.Dispose()
      Application.DoEvents()
    End If

    Exit Sub

PROC_ERR:
    cLocation = "formGelSetup: PictureBoxGelSetupMode_MouseDown"
    GeneralErrorHandler()
  End Sub

#End Region

#Region "formGelSetup - GelSetupOptions Code"

  ''' <summary>
  ''' The order matters here. Stored values are normalised first, then SetOptionButtons copies them
  ''' into the controls, then the layout is applied. The color mode is adjusted last, and the panel
  ''' is shown only after everything is set.
  ''' </summary>
  Private Sub ShowGelSetupOptions()

    On Error GoTo PROC_ERR

    AcceptButton = ButtonGelSetupOptionsOK
    CancelButton = ButtonGelSetupOptionsCancel

    Text = "Gel Analysis Options  "
    ' Titles cover iGelScanMode 1 to 3 and iGelNegative 1 to 2. Any other pair leaves only the
    ' base title with its two trailing spaces.
    If iGelScanMode = 1 And iGelNegative = 1 Then
      Text = Text & "[Lane Analysis Mode (Positive)]"
    End If
    If iGelScanMode = 1 And iGelNegative = 2 Then
      Text = Text & "[Lane Analysis Mode (Negative)]"
    End If
    If iGelScanMode = 2 And iGelNegative = 1 Then
      Text = Text & "[Segment Analysis Mode (Positive)]"
    End If
    If iGelScanMode = 2 And iGelNegative = 2 Then
      Text = Text & "[Segment Analysis Mode (Negative)]"
    End If
    If iGelScanMode = 3 And iGelNegative = 1 Then
      Text = Text & "[Dot Blot Analysis Mode (Positive)]"
    End If
    If iGelScanMode = 3 And iGelNegative = 2 Then
      Text = Text & "[Dot Blot Analysis Mode (Negative)]"
    End If
    If iGelDemoImage > 0 Then
      Text = Text & " - default options have been pre-selected"
    End If

    'Set up initial options ---------------------------------------------------
    If iGelScanMode = 1 And bDemo = False Then
      ' A stored background correction of 0 or 7 is replaced by the mode default, 1 for lanes and
      ' 2 for segments and dot blots. This step is skipped when bDemo is True, so
      ' iGelBackCorrection and iGelDrawMethod then keep whatever they held before.
      If iGelBackCorrectionLane = 0 Or iGelBackCorrectionLane = 7 Then iGelBackCorrectionLane = 1
      iGelBackCorrection = iGelBackCorrectionLane
      iGelDrawMethod = iGelDrawMethodLane
    End If
    If iGelScanMode = 2 And bDemo = False Then
      If iGelBackCorrectionSegment = 0 Or iGelBackCorrectionSegment = 7 Then iGelBackCorrectionSegment = 2
      iGelBackCorrection = iGelBackCorrectionSegment
      iGelDrawMethod = iGelDrawMethodSegment
    End If
    If iGelScanMode = 3 And bDemo = False Then
      If iGelBackCorrectionDotBlot = 0 Or iGelBackCorrectionDotBlot = 7 Then iGelBackCorrectionDotBlot = 2
      iGelBackCorrection = iGelBackCorrectionDotBlot
      iGelDrawMethod = iGelDrawMethodDotBlot
    End If
    ' Segment and dot blot modes always use lane width mode 1, whatever was stored. It is set
    ' before SetOptionButtons so that RadioButtonLaneWidth1 is the button checked.
    If iGelScanMode = 2 Or iGelScanMode = 3 Then
      iGelLaneWidthMode = 1 'Use Fixed Grid Mode
    End If

    'Set up options for demo run ----------------------------------------------
    If iGelScanMode = 1 And iGelDemoImage = 1 And iGelCloneLaneHoriz > 0 Then
      ' An Integer is assigned straight to Text and converted implicitly. SetOptionButtons may
      ' write these same boxes again under its own tests.
      TextBoxLaneDrawing2.Text = iGelCloneLaneHoriz
    End If
    If iGelScanMode = 2 And iGelDemoImage = 2 And iGelCloneSegHoriz > 0 And iGelCloneSegVert > 0 Then
      TextBoxSegmentDrawing2.Text = iGelCloneSegHoriz
      TextBoxSegmentDrawing4.Text = iGelCloneSegVert
    End If
    If iGelScanMode = 3 And iGelDemoImage = 3 And iGelCloneDotHoriz > 0 And iGelCloneDotVert > 0 Then
      TextBoxSegmentDrawing2.Text = iGelCloneDotHoriz
      TextBoxSegmentDrawing4.Text = iGelCloneDotVert
    End If

    'Set radio buttons -------------------------------------------------------------
    SetOptionButtons()

    'Adjust width of options buttons according to length of text -------------------
    GelSetupOptionsLayout()

    ' DoEvents processes queued window messages, user input included, so other handlers can run
    ' before the color mode step.
    PanelGelSetupOptions.Left = 0
    PanelGelSetupOptions.Top = 0
    Application.DoEvents()

    'If this is a Gel image set the color mode that will be used --------------------
    If cDigMode = "G" Then
      ' The conversion flag is raised only when the setting was gray (2) and the image is color
      ' (3). Because this runs after SetOptionButtons, the color radio buttons still show the
      ' earlier iGelColorMode and not the image's mode.
      If iGelColorMode = 2 And iGelImageColorMode = 3 Then bConvertToGrayFlag = True
      iGelColorMode = iGelImageColorMode
      If iGelColorMode = 3 And iWarningPerm1 = 0 Then
        ' The handler is called with RadioButtonColorMode1 as sender and empty args, as if the
        ' gray button had been clicked. This happens only for color images while iWarningPerm1 is
        ' 0.
        Call RadioButtonGelOptions_Click(RadioButtonColorMode1, System.EventArgs.Empty)
      End If
    End If

    PanelGelSetupOptions.Visible = True

    Exit Sub

PROC_ERR:
    cLocation = "formGelSetup: ShowGelSetupOptions"
    GeneralErrorHandler()
  End Sub

  ''' <summary>
  ''' All positions are fixed pixel values. Lane mode (1) uses a 456 pixel panel with seven boxes in
  ''' column 2. Segment and dot blot modes (2 and 3) use a 396 pixel panel with five. For any other
  ''' mode column 2 is not placed and the buttons keep their previous Top. This method only ever
  ''' sets Visible to True, so boxes a mode does not use keep whatever visibility they already had.
  ''' </summary>
  Private Sub GelSetupOptionsLayout()

    On Error GoTo PROC_ERR

    ' Tab order starts with OK, Cancel and Default, then runs down column 1 and column 2 in order.
    ' New boxes need indexes that keep this sequence.
    ButtonGelSetupOptionsOK.TabIndex = 0
    ButtonGelSetupOptionsCancel.TabIndex = 1
    ButtonGelSetupOptionsDefault.TabIndex = 2

    'Set size and position o panel containing buttons and ?
    PanelGelSetupOptions.Width = 590

    'Put OK, Cancel and Defauly buttons on extreme bottom-right
    ButtonGelSetupOptionsOK.Left = 315
    ' The buttons are spaced 89 pixels apart, starting at 315.
    ButtonGelSetupOptionsCancel.Left = 404
    ButtonGelSetupOptionsDefault.Left = 493

    'Set panel height
    If iGelScanMode = 1 Then
      PanelGelSetupOptions.Height = 456
    Else
      PanelGelSetupOptions.Height = 396
    End If

    'Column 1
    GroupBoxGelMainImageView.Left = 8
    GroupBoxGelMainImageView.Top = 8
    GroupBoxGelMainImageView.Visible = True
    GroupBoxGelMainImageView.TabIndex = 3

    GroupBoxGelColorMode.Left = 8
    GroupBoxGelColorMode.Top = 68
    GroupBoxGelColorMode.Visible = True
    GroupBoxGelColorMode.TabIndex = 4

    GroupBoxBackground.Left = 8
    GroupBoxBackground.Top = 145
    GroupBoxBackground.Visible = True
    GroupBoxBackground.TabIndex = 5

    GroupBoxOpticalIntensity.Left = 8
    GroupBoxOpticalIntensity.Top = 334
    GroupBoxOpticalIntensity.Visible = True
    GroupBoxOpticalIntensity.TabIndex = 6

    'Set dimensions and size for each groupbox
    If iGelScanMode = 1 Then
      ' Background option 1 means baseline subtraction in lane mode but no subtraction in segment
      ' and dot blot modes. The same stored value therefore has a different meaning in each mode.
      RadioButtonBackground1.Text = "Standard Mode (Density Profile Baseline Subtraction)"
      GroupBoxSegmentLineType.Text = "Lane Box Line Type"

      GroupBoxScanDirection.Left = 8
      GroupBoxScanDirection.Top = 394
      GroupBoxScanDirection.Visible = True
      GroupBoxScanDirection.TabIndex = 7

      'Column 2
      GroupBoxLaneDrawing.Left = 302
      GroupBoxLaneDrawing.Top = 8
      GroupBoxLaneDrawing.Visible = True
      GroupBoxLaneDrawing.TabIndex = 8

      GroupBoxLaneWidth.Left = 302
      GroupBoxLaneWidth.Top = 85
      GroupBoxLaneWidth.Visible = True
      GroupBoxLaneWidth.TabIndex = 9

      GroupBoxSegmentLineType.Left = 302
      GroupBoxSegmentLineType.Top = 145
      GroupBoxSegmentLineType.Visible = True
      GroupBoxSegmentLineType.TabIndex = 10

      GroupBoxSaturationChecking.Left = 302
      GroupBoxSaturationChecking.Top = 222
      GroupBoxSaturationChecking.Visible = True
      GroupBoxSaturationChecking.TabIndex = 11

      GroupBoxSequenceMode.Left = 302
      GroupBoxSequenceMode.Top = 282
      GroupBoxSequenceMode.Visible = True
      GroupBoxSequenceMode.TabIndex = 12

      GroupBoxGelSpeed.Left = 302
      GroupBoxGelSpeed.Top = 342
      GroupBoxGelSpeed.Visible = True
      GroupBoxGelSpeed.TabIndex = 13

      'OK, Cancel, and Default buttons
      ButtonGelSetupOptionsOK.Top = 412
      ButtonGelSetupOptionsCancel.Top = 412
      ButtonGelSetupOptionsDefault.Top = 412
    End If

    If iGelScanMode = 2 Or iGelScanMode = 3 Then
      RadioButtonBackground1.Text = "No Background Subtraction"
      If iGelScanMode = 3 Then
        GroupBoxSegmentDrawing.Text = "Dot Blot Segment Drawing Method"
      Else
        GroupBoxSegmentDrawing.Text = "Segment Drawing Method"
      End If

      If iGelScanMode = 3 Then
        GroupBoxSegmentLineType.Text = "Dot Blot Segment Oval Line Type"
      Else
        GroupBoxSegmentLineType.Text = "Segment Box Line Type"
      End If

      'Column 2
      GroupBoxScanDirection.Left = 302
      GroupBoxScanDirection.Top = 8
      GroupBoxScanDirection.Visible = True
      GroupBoxScanDirection.TabIndex = 7

      GroupBoxSegmentDrawing.Left = 302
      GroupBoxSegmentDrawing.Top = 68
      GroupBoxSegmentDrawing.Visible = True
      GroupBoxSegmentDrawing.TabIndex = 8

      GroupBoxSegmentLineType.Left = 302
      GroupBoxSegmentLineType.Top = 169
      GroupBoxSegmentLineType.Visible = True
      GroupBoxSegmentLineType.TabIndex = 9

      GroupBoxSaturationChecking.Left = 302
      GroupBoxSaturationChecking.Top = 246
      GroupBoxSaturationChecking.Visible = True
      GroupBoxSaturationChecking.TabIndex = 10

      GroupBoxGelSpeed.Left = 302
      GroupBoxGelSpeed.Top = 306
      GroupBoxGelSpeed.Visible = True
      GroupBoxGelSpeed.TabIndex = 11

      'OK, Cancel, and Default buttons
      ButtonGelSetupOptionsOK.Top = 367
      ButtonGelSetupOptionsCancel.Top = 367
      ButtonGelSetupOptionsDefault.Top = 367
    End If

    Exit Sub

PROC_ERR:
    cLocation = "formGelSetup: GelSetupOptionsLayout"
    GeneralErrorHandler()
  End Sub


  ''' <summary>
  ''' Each group is checked by matching its stored value. A value outside the listed ones checks
  ''' nothing, and the group keeps its previous state.
  ''' </summary>
  Private Sub SetOptionButtons()

    On Error GoTo PROC_ERR

    'Gel Image View Button 1 - 1D or cDemo Image
    If iGelViewType = 1 Then RadioButtonGelMainImageView1.Checked = True
    'Gel Image View Button 2 - 2D Image
    If iGelViewType = -1 Then RadioButtonGelMainImageView2.Checked = True

    'Gel Color Modes -------------------------------------------------------------
    'Gel Color Button 1 - Eight Bit Gray
    'Gel Color Button 2 - Twenty-Four Bit Color
    If iGelColorMode <> 3 Then iGelColorMode = 2
    If iGelColorMode = 2 Then RadioButtonColorMode1.Checked = True
    If iGelColorMode = 3 Then RadioButtonColorMode2.Checked = True
    'color range
    TextBoxColorMode.Text = iGelHSBRange
    'Prevent change from standard color mode for 8-bit black and white images
    If iGelImageColorMode = 2 Then
      RadioButtonColorMode2.Enabled = False
      LabelColorMode.Enabled = False
      TextBoxColorMode.Enabled = False
    End If

    'Background Correction Buttons -----------------------------------------------
    'Lane mode
    If iGelScanMode = 1 Then
      ' Each mode keeps its own stored correction from 1 to 7. After ShowGelSetupOptions, 7 can
      ' only remain when bDemo is True.
      If iGelBackCorrectionLane = 1 Then RadioButtonBackground1.Checked = True
      If iGelBackCorrectionLane = 2 Then RadioButtonBackground2.Checked = True
      If iGelBackCorrectionLane = 3 Then RadioButtonBackground3.Checked = True
      If iGelBackCorrectionLane = 4 Then RadioButtonBackground4.Checked = True
      If iGelBackCorrectionLane = 5 Then RadioButtonBackground5.Checked = True
      If iGelBackCorrectionLane = 6 Then RadioButtonBackground6.Checked = True
      If iGelBackCorrectionLane = 7 Then RadioButtonBackground7.Checked = True
    End If
    'Segment Mode
    If iGelScanMode = 2 Then
      If iGelBackCorrectionSegment = 1 Then RadioButtonBackground1.Checked = True
      If iGelBackCorrectionSegment = 2 Then RadioButtonBackground2.Checked = True
      If iGelBackCorrectionSegment = 3 Then RadioButtonBackground3.Checked = True
      If iGelBackCorrectionSegment = 4 Then RadioButtonBackground4.Checked = True
      If iGelBackCorrectionSegment = 5 Then RadioButtonBackground5.Checked = True
      If iGelBackCorrectionSegment = 6 Then RadioButtonBackground6.Checked = True
      If iGelBackCorrectionSegment = 7 Then RadioButtonBackground7.Checked = True
    End If
    'Dot Blot Mode
    If iGelScanMode = 3 Then
      If iGelBackCorrectionDotBlot = 1 Then RadioButtonBackground1.Checked = True
      If iGelBackCorrectionDotBlot = 2 Then RadioButtonBackground2.Checked = True
      If iGelBackCorrectionDotBlot = 3 Then RadioButtonBackground3.Checked = True
      If iGelBackCorrectionDotBlot = 4 Then RadioButtonBackground4.Checked = True
      If iGelBackCorrectionDotBlot = 5 Then RadioButtonBackground5.Checked = True
      If iGelBackCorrectionDotBlot = 6 Then RadioButtonBackground6.Checked = True
      If iGelBackCorrectionDotBlot = 7 Then RadioButtonBackground7.Checked = True
    End If

    'Optical Intensity Buttons -----------------------------------------------
    'Optical Intensity Button 1 - Absorption
    'Optical Intensity Button 2 - Transparency/Fluorescence
    If iGelOptical = 1 Then RadioButtonOpticalIntensity1.Checked = True
    If iGelOptical = 2 Then RadioButtonOpticalIntensity2.Checked = True

    'Gel Scan Direction Buttons -----------------------------------------------
    'Gel Scan Direction Button 1 - Horizontal
    'Gel Scan Direction Button 2 - Vertical
    If iGelScanDirection = 1 Then RadioButtonScanDirection1.Checked = True
    If iGelScanDirection = 2 Then RadioButtonScanDirection2.Checked = True

    'Lane Mode ------------------------------------------------------------------
    If iGelScanMode = 1 Then
      'Lane Drawing Method Buttons -----------------------------------------------
      'Lane Drawing Method Button 1 - 1 Lane Set To Width of Mouse Click
      'Lane Drawing Method Button 2 - Clone Lanes By Number
      If iGelDrawMethodLane = 1 Then RadioButtonLaneDrawing1.Checked = True
      If iGelDrawMethodLane = 2 Then RadioButtonLaneDrawing2.Checked = True
      TextBoxLaneDrawing1.Text = iGelCloneLaneNumber
      'DemoImage wants to show the lane drawn
      If iGelDemoImage = 1 And iGelCloneLaneHoriz > 0 Then
        TextBoxLaneDrawing2.Text = iGelCloneLaneHoriz
      End If
    End If

    'Segment Mode ------------------------------------------------------------------
    If iGelScanMode = 2 Then
      'Segment Drawing Method Buttons -----------------------------------------------
      'Segment Drawing Method Button 1 - 1 Segment Set To Width of Mouse Click
      'Segment Drawing Method Button 2 - Clone Segments By Number
      If iGelDrawMethodSegment = 1 Then RadioButtonSegmentDrawing1.Checked = True
      If iGelDrawMethodSegment = 2 Then RadioButtonSegmentDrawing2.Checked = True
      TextBoxSegmentDrawing1.Text = iGelCloneSegColNumber
      TextBoxSegmentDrawing3.Text = iGelCloneSegRowNumber
      'DemoImage wants to show the lane drawn
      If iGelDemoImage = 2 And iGelCloneSegHoriz > 0 And iGelCloneSegVert > 0 Then
        TextBoxSegmentDrawing2.Text = iGelCloneSegHoriz
        TextBoxSegmentDrawing4.Text = iGelCloneSegVert
      End If
    End If

    'Dot Blot Mode ------------------------------------------------------------------
    If iGelScanMode = 3 Then
      'Dot Blot Drawing Method Buttons -----------------------------------------------
      'Dot Blot Drawing Method Button 1 - 1 Dot Blot Set To Width of Mouse Click
      'Dot Blot Drawing Method Button 2 - Clone Dot Blots By Number
      If iGelDrawMethodDotBlot = 1 Then RadioButtonSegmentDrawing1.Checked = True
      If iGelDrawMethodDotBlot = 2 Then RadioButtonSegmentDrawing2.Checked = True
      TextBoxSegmentDrawing1.Text = iGelCloneDotColNumber
      TextBoxSegmentDrawing3.Text = iGelCloneDotRowNumber
      'DemoImage wants to show the dot blot drawn
      If iGelDemoImage = 3 And iGelCloneDotHoriz > 0 And iGelCloneDotVert > 0 Then
        TextBoxSegmentDrawing2.Text = iGelCloneDotHoriz
        TextBoxSegmentDrawing4.Text = iGelCloneDotVert
      End If
    End If

    'Gel Lane Width Mode ------------------------------------------------------------------
    'Gel Lane Width Button 1 - Preserve Lane Width
    'Gel Lane Width Button 2 - Conform To User Specified Gel Speed
    If iGelLaneWidthMode = 1 Then RadioButtonLaneWidth1.Checked = True
    If iGelLaneWidthMode = 2 Then RadioButtonLaneWidth2.Checked = True

    'Draw Lane Box Line Type --------------------------------------------------------
    If iGelLineType = 1 Then RadioButtonSegmentLineType1.Checked = True
    If iGelLineType = 2 Then RadioButtonSegmentLineType2.Checked = True
    If iGelLineType = 3 Then RadioButtonSegmentLineType3.Checked = True

    'Saturation Data Checking -------------------------------------------------------
    'Saturation Data Checking Button 1 - Display A Warning
    'Saturation Data Checking Button 2 - Change Data To White
    If iGelSatCheck = 1 Then RadioButtonSaturationChecking1.Checked = True
    If iGelSatCheck = 2 Then RadioButtonSaturationChecking2.Checked = True

    'Sequence Mode ------------------------------------------------------------------
    'Sequence Mode Button 1 - View Sequences As Starting a New Lane
    'Sequence Mode Button 2 - View Sequences As Starting in the Opposite Margin
    If iGelSequenceMode = 1 Then RadioButtonSequenceMode1.Checked = True
    If iGelSequenceMode = 2 Then RadioButtonSequenceMode2.Checked = True

    'Gel Speed ----------------------------------------------------------------------
    'Gel Speed Button 1 - Constant Speed Increment
    'Gel Speed Button 2 - Variable Speed Increment
    If iGelSpeed = 1 Then RadioButtonGelSpeed1.Checked = True
    ' Gel speed uses 1 and 0, not 1 and 2 like the other groups.
    If iGelSpeed = 0 Then RadioButtonGelSpeed0.Checked = True

    ' This is called last so its enable rules override any Enabled values set earlier in this
    ' method.
    SetOptionsTextEnabled()

    Exit Sub

PROC_ERR:
    cLocation = "formGelSetup: SetOptionButtons"
    GeneralErrorHandler()
  End Sub


  ''' <summary>
  ''' The draw-method tests read the shared iGelDrawMethod, not the per-mode values. That shared
  ''' value is copied from the current mode only in ShowGelSetupOptions. The clone fields are
  ''' enabled only for method 2, clone by number.
  ''' </summary>
  Private Sub SetOptionsTextEnabled()

    If iGelColorMode = 3 Then
      LabelColorMode.Enabled = True
      TextBoxColorMode.Enabled = True
    Else
      LabelColorMode.Enabled = False
      TextBoxColorMode.Enabled = False
    End If

    If iGelScanMode = 1 Then
      If iGelDrawMethod = 2 Then
        LabelLaneDrawing1.Enabled = True
        TextBoxLaneDrawing1.Enabled = True
        LabelLaneDrawing2.Enabled = True
        TextBoxLaneDrawing2.Enabled = True
      Else
        LabelLaneDrawing1.Enabled = False
        TextBoxLaneDrawing1.Enabled = False
        LabelLaneDrawing2.Enabled = False
        TextBoxLaneDrawing2.Enabled = False
      End If
    End If

    If iGelScanMode = 2 Or iGelScanMode = 3 Then
      If iGelDrawMethod = 2 Then
        LabelSegmentDrawing1.Enabled = True
        TextBoxSegmentDrawing1.Enabled = True
        LabelSegmentDrawing2.Enabled = True
        TextBoxSegmentDrawing2.Enabled = True
        LabelSegmentDrawing3.Enabled = True
        TextBoxSegmentDrawing3.Enabled = True
        LabelSegmentDrawing4.Enabled = True
        TextBoxSegmentDrawing4.Enabled = True
      Else
        LabelSegmentDrawing1.Enabled = False
        TextBoxSegmentDrawing1.Enabled = False
        LabelSegmentDrawing2.Enabled = False
        TextBoxSegmentDrawing2.Enabled = False
        LabelSegmentDrawing3.Enabled = False
        TextBoxSegmentDrawing3.Enabled = False
        LabelSegmentDrawing4.Enabled = False
        TextBoxSegmentDrawing4.Enabled = False
      End If
    End If

    'If opposite margin, disable and reset number of lanes to 4
    If iGelScanMode = 1 And iGelSequenceMode = 2 Then
      iGelCloneLaneNumber = 4
      TextBoxLaneDrawing1.Text = iGelCloneLaneNumber
      LabelLaneDrawing1.Enabled = False
      TextBoxLaneDrawing1.Enabled = False
    End If

  End Sub

#End Region

End Class
